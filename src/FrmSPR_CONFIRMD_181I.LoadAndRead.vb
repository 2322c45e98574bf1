' A Windows Forms dialog adds, edits or views one confirming document of a certificate under
' Instruction 181-И. The constructor stores the action and ids and fills the contract list. The
' Load handler fills the fixed lists, then takes one of three paths: a new certificate, a new
' document added to an existing certificate (header read through VK.ReadSprConfirmHeader), or
' editing a stored document (Read_SPR_CONFIRM). The title and button states are set only after
' that path has run, because Read_SPR_CONFIRM can set PrReadOnly. Fill_TabUpolnom is shared by
' both paths that have a stored row.
Imports BCCAS.Security
Imports ClosedXML
Imports ClosedXML.Excel
Imports BCCAS

Partial Public Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    Private DS_TYPES_CONFIRM_DOC As New DataSet

    ''' <summary>
    ''' Set to True by Read_SPR_CONFIRM when the row's PR_CLOSE is non-empty; it is never reset
    ''' there. Load reads it for the title and to disable saving.
    ''' </summary>
    Private PrReadOnly As Boolean = False
    Private RCFortbDATE_KONTR_SROK As Boolean = True
    Private RCFortD_PRED_STAT As Boolean = True

    Private DS_UpolnomBID As DataSet = New DataSet
    Private DS_UpolnomRID As DataSet = New DataSet

    Private PD_ID_GTD_ID As Long = 0
    Private sFrom As String = ""
    Private pGTD_ID As String = ""
    Private pSTAT_ID As String = ""
    Private pLAST_D_LOAD_GTD As String = ""
    ''' <summary>
    ''' Filled from GTD_ID and STAT_ID in Read_SPR_CONFIRM; if either is non-empty, btnShowGTD is
    ''' enabled.
    ''' </summary>
    Private SPR_CONFIRM_GTD_ID As String = ""


    Private SPR_CONFIRM_STAT_ID As String = ""
#End Region

    Public Sub New(ByVal action As Action, ByVal resident_id As Integer, Optional ByVal ps_id As Integer = 0,
                   Optional ByVal spr_id As Integer = 0, Optional ByVal pd_id As Integer = 0)
        InitializeComponent()
        _userOperation = action
        _resident_id = resident_id
        _spr_id = spr_id
        _pd_id = pd_id
        ' On an early exit the form is still built, but _ps_id stays at its default of 0.
        If _resident_id <= 0 Then
            Message.Information("Выберите Клиента Банка.", Me.Text)
            Exit Sub
        Else
            FillcmbUK()
            ' With no contracts, Load later disables cmdAdd, so nothing can be saved.
            If cmbUK.Items.Count = 0 Then
                Message.Information("Список УК Клиента Банка пуст.",
                                    "Для добавления СПД следует добавить сведения о контракте (кредитном договоре), поставленном на учёт.",
                                    Me.Text)
                Exit Sub
            End If
            ' The passed contract is kept only when the resident has at least one contract.
            _ps_id = ps_id
        End If
    End Sub

    Private Sub FrmSPR_CONFIRMD_138I_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Taken before the first contract is preselected below, which sets _ps_id.
        Dim bChooseUK As Boolean = (_userOperation = Action.Insert AndAlso _spr_id = 0 AndAlso _ps_id = 0)

        TabSPR_CONFIRM.SelectedTab = TabOSNOV

        ' Disposing the tab removes it from the tab control, so it never appears.
        TabNotVisible.Dispose()

        FrmPDD.ReadPrivateIniForTunerSPR_CONFIRMD()

        cmbVALP.Items.Clear()
        cmbNameVALP.Items.Clear()

        If VK.VALWRead_For_2(cmbVALP, cmbNameVALP) = 0 Then
            cmbVALP.SelectedIndex = -1
            cmbNameVALP.SelectedIndex = -1
        End If

        gb168T.Enabled = False

        ' Each item starts with its code digit, because Read_SPR_CONFIRM selects it by prefix with
        ' FindString. For example, a stored value of 3 picks the third item, so that leading code
        ' must stay at the start of each text.
        cmbPRIZ_POST.Items.Clear()
        cmbPRIZ_POST.Items.Add("1 – исполнение резидентом обязательств по контракту в счет ранее полученного аванса от нерезидента")
        cmbPRIZ_POST.Items.Add("2 - предоставление резидентом коммерческого кредита нерезиденту в виде отсрочки оплаты")
        cmbPRIZ_POST.Items.Add("3 - исполнение нерезидентом обязательств по контракту в счет ранее полученного аванса от резидента")
        cmbPRIZ_POST.Items.Add("4 - предоставление нерезидентом коммерческого кредита резиденту в виде отсрочки оплаты")

        cmbPRIZ_POST.SelectedIndex = -1

        cmbKODS.Items.Clear()
        cmbName_KODS.Items.Clear()

        If VK.CountryRead(cmbName_KODS, cmbKODS) = 0 Then
            cmbKODS.SelectedIndex = -1
            cmbName_KODS.SelectedIndex = -1
        End If

        FillTabPodpisi()

        FillTabThird_Party(0)

        ' New certificate: the header is editable, both dates default to gBaseDate, and the
        ' correction and expected-date fields stay disabled.
        If _userOperation = Action.Insert And _spr_id = 0 Then
            TabUpolnom.Enabled = True
            tbNumberSpravki.Enabled = True
            tbD_PRED.Text = Format(gBaseDate, "dd.MM.yyyy")
            tbD_PRED_BANK.Text = Format(gBaseDate, "dd.MM.yyyy")
            ' A contract passed in is preselected; otherwise the first one is, or none if the list
            ' is empty.
            If _ps_id > 0 Then
                cmbUK.SelectedValue = _ps_id
            Else
                cmbUK.SelectedIndex = If(cmbUK.Items.Count > 0, 0, -1)
            End If
            tbN_KOR.Enabled = False
            cmbPRIZ_POST.Enabled = False
            tbD_OZHID.Enabled = False
            cmbKODS.Enabled = False
            cmbName_KODS.Enabled = False
            tbD_IZM_FOR_KOR.Enabled = False
        End If
        ' Adding a document to an existing certificate: the header fields are locked and copied
        ' from the stored header.
        If _userOperation = Action.Insert And _spr_id > 0 Then
            TabUpolnom.Enabled = False
            tbNumberSpravki.Enabled = False
            tbD_PRED.Enabled = False
            tbD_PRED_BANK.Enabled = False
            tbD_ACCEPT.Enabled = False

            tbNumberSpravki.Text = _spr_id.ToString

            Dim table As DataTable

            table = VK.ReadSprConfirmHeader(_resident_id, _ps_id, _spr_id)

            ' Returning here skips the rest of Load, so the title, buttons and contract lock below
            ' are not set.
            If table Is Nothing Then
                Message.Error("Информация справки о ПД не найдена в базе данных.", "")
                Exit Sub
            End If

            ' Only the first row of the header table is used.
            tbD_PRED.Text = If(Not IsDBNull(table.Rows(0).Item("D_PRED")), Format(table.Rows(0).Item("D_PRED"), "dd.MM.yyyy"), "")

            cmbUK.SelectedValue = _ps_id
            cmbUK.Enabled = False

            tbD_PRED_BANK.Text = If(Not IsDBNull(table.Rows(0).Item("D_PRED_BANK")), Format(table.Rows(0).Item("D_PRED_BANK"), "dd.MM.yyyy"), "")

            tbD_ACCEPT.Text = If(Not IsDBNull(table.Rows(0).Item("D_ACCEPT")), Format(table.Rows(0).Item("D_ACCEPT"), "dd.MM.yyyy"), "")

            Fill_TabUpolnom(table.Rows(0))

            tbNPP.Text = VK.DEF_SPR_CONFIRM_NPP_BY_SPR_ID(_resident_id, _ps_id, _spr_id).ToString

            tbSPR_GUID.Text = table.Rows(0).Item("SPR_GUID").ToString

            tbNPP.Focus()


            cmbPRIZ_POST.Enabled = False
            tbD_OZHID.Enabled = False
            cmbKODS.Enabled = False
            cmbName_KODS.Enabled = False
        End If
        ' Edit path. Read_SPR_CONFIRM must run before the title and cmdAdd lines below, because it
        ' sets PrReadOnly and D_AUTHORISE.
        If _userOperation = Action.Edit Then
            Read_SPR_CONFIRM()
            btnSelect.Visible = False
            tbNumberSpravki.Enabled = False
            TabUpolnom.Enabled = True
        End If
        ' Three outcomes. Insert gives an add title, chosen by whether a certificate already
        ' exists. Edit with Modify access and PrReadOnly False gives the edit title. Anything else
        ' gives the view title, with the closed-for-editing suffix only when PrReadOnly is True.
        Me.Text = If(_userOperation = Action.Insert,
                     If(_spr_id = 0, "Добавление справки о подтверждающих документах по форме Инструкции № 181-И", "Добавление подтверждающего документа в СПД по форме Инструкции № 181-И"),
                     If(Not PrReadOnly AndAlso MDI.IsAccess(MDI.MDIForm.SPD, Security.User.Access.Modify),
                        "Редактирование подтверждающего документа СПД по форме Инструкции № 181-И",
                        "Просмотр подтверждающего документа СПД по форме Инструкции № 181-И" & If(PrReadOnly, " (информация закрыта для редактирования)", "")))
        cmdAdd.Text = If(_userOperation = Action.Insert, "Добавить", "Сохранить")
        ' Insert needs Add access. Edit needs Modify access and a document that is not closed.
        cmdAdd.Enabled = ((_userOperation = Action.Insert AndAlso MDI.IsAccess(MDI.MDIForm.SPD, Security.User.Access.Add)) Or (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.SPD, Security.User.Access.Modify) AndAlso Not PrReadOnly))


        ' The text depends on whether Read_SPR_CONFIRM filled the authorisation time; for an
        ' insert the box is empty, so it reads "Авторизовать".
        BtnAutor.Text = If(tbD_AUTHORISE.Text.Length > 0, "Отменить авторизацию", "Авторизовать")

        ' Authorisation is offered only in edit mode, with Modify access, and only once a load
        ' time is present.
        BtnAutor.Enabled = (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.SPD, Security.User.Access.Modify) AndAlso tbD_LOAD.Text.Length > 0)
        btnTuner.Enabled = MDI.IsAccess(MDI.MDIForm.SPD, Security.User.Access.Add) Or MDI.IsAccess(MDI.MDIForm.SPD, Security.User.Access.Modify)
        SetLabelsBold(Me)


        tbD_DOC.Focus()

        ' gb168T was disabled near the top; Enabled_gb168T runs after every field has been filled.
        Enabled_gb168T()

        ' The contract is fixed once chosen above, except for a new certificate opened without a contract.
        If Not bChooseUK Then
            cmbUK.Enabled = False
        End If

        ' Checked last so that no earlier branch can re-enable saving when the resident has no
        ' contracts.
        If cmbUK.Items.Count = 0 Then
            cmdAdd.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Fills the authorised-persons tab from a row that must contain the FIO_/DOL_ columns. This
    ''' happens only in the two modes that have a stored row; for a new certificate the fields are
    ''' left as they are.
    ''' </summary>
    Private Sub Fill_TabUpolnom(row As DataRow)
        If _userOperation = Action.Insert And _spr_id > 0 Or _
            _userOperation = Action.Edit Then

            cmbFIOUpolnomB.Text = row.Item("FIO_BANK").ToString
            tbDOLUpolnomB.Text = row.Item("DOL_BANK").ToString

            cmbFIOUpolnomR1.Text = row.Item("FIO_RES_1").ToString
            tbDOLUpolnomR1.Text = row.Item("DOL_RES_1").ToString

            cmbFIOUpolnomR2.Text = row.Item("FIO_RES_2").ToString
            tbDOLUpolnomR2.Text = row.Item("DOL_RES_2").ToString

        End If
    End Sub

    ''' <summary>
    ''' Loads one document by bank, resident and _pd_id through a stored procedure and copies each
    ''' column into its control. On a failed query it shows the error and leaves every control
    ''' untouched.
    ''' </summary>
    Private Sub Read_SPR_CONFIRM()
        Dim sqlComm As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_PD_BY_ID", CommandType.StoredProcedure)
        With sqlComm.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PD_ID", _pd_id)
        End With

        Dim res As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(sqlComm)
        If res.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка чтения информации подтверждающего документа.", res.Error, Me.Text)
            Exit Sub
        End If
        ' Only the first returned row is used.
        Dim row As DataRow = res.DT.Rows(0)

        ' _spr_id is overwritten from the row, so edit mode needs only _pd_id to find the
        ' certificate.
        _spr_id = CInt(row.Item("SPR_ID"))
        tbNumberSpravki.Text = _spr_id.ToString
        tbD_PRED.Text = If(Not IsDBNull(row.Item("D_PRED")), Format(row.Item("D_PRED"), "dd.MM.yyyy"), "")
        tbD_PRED_BANK.Text = If(Not IsDBNull(row.Item("D_PRED_BANK")), Format(row.Item("D_PRED_BANK"), "dd.MM.yyyy"), "")
        tbD_DOC.Text = If(Not IsDBNull(row.Item("D_DOC")), Format(row.Item("D_DOC"), "dd.MM.yyyy"), "")
        cmbUK.SelectedValue = CInt(row.Item("PS_ID"))
        cmbUK.Enabled = False
        tbNPP.Text = row.Item("NPP").ToString
        ' Keeps the number as loaded, separate from the editable text box.
        NPP_Saved = CInt(row.Item("NPP"))
        tbLAST_D_LOAD_GTD.Text = If(Not IsDBNull(row.Item("LAST_D_LOAD_GTD")), Format(row.Item("LAST_D_LOAD_GTD"), "dd.MM.yyyy"), "")
        ' KODD is matched by prefix, while the currencies below need an exact match; if nothing
        ' matches, the index becomes -1.
        cmbKODD.SelectedIndex = cmbKODD.FindString(row.Item("KODD").ToString)
        tbN_GTD.Text = row.Item("N_GTD").ToString
        cmbVALP.SelectedIndex = cmbVALP.FindStringExact(row.Item("VALP").ToString)
        tbSUMP.Text = row.Item("SUMP").ToString
        tbSUMP_OZHID.Text = row.Item("SUMP_OZHID").ToString
        tbSUMK.Text = row.Item("SUMK").ToString
        tbSUMK_OZHID.Text = row.Item("SUMK_OZHID").ToString
        ' Flag columns are tested only for NULL: any non-NULL value, whatever it is, checks the
        ' box. The same rule holds for the other flags below.
        chkPR_NOT_CALC.Checked = Not IsDBNull(row.Item("PR_NOT_CALC"))
        cmbVALK.SelectedIndex = cmbVALK.FindStringExact(row.Item("VALK").ToString)
        tbPrim.Text = row.Item("PRIM").ToString
        tbSPR_ID_SELNEZO.Text = row.Item("SPR_ID_SELNEZO").ToString
        tbNPP_SELNEZO.Text = row.Item("NPP_SELNEZO").ToString
        tbUNI_ID.Text = row.Item("UNI_ID").ToString
        tbD_IZM_FOR_KOR.Text = If(Not IsDBNull(row.Item("D_IZM_FOR_KOR")), Format(row.Item("D_IZM_FOR_KOR"), "dd.MM.yyyy"), "")
        tbD_ACCEPT.Text = If(Not IsDBNull(row.Item("D_ACCEPT")), Format(row.Item("D_ACCEPT"), "dd.MM.yyyy"), "")
        chkKOR.Checked = Not IsDBNull(row.Item("KOR"))
        tbD_SPR_PREV.Text = If(Not IsDBNull(row.Item("D_SPR_PREV")), Format(row.Item("D_SPR_PREV"), "dd.MM.yyyy"), "")
        tbN_KOR.Text = row.Item("N_KOR").ToString
        tbD_OZHID.Text = If(Not IsDBNull(row.Item("D_OZHID")), Format(row.Item("D_OZHID"), "dd.MM.yyyy"), "")
        ' A NULL country code clears the selection instead of searching.
        cmbKODS.SelectedIndex = If(Not IsDBNull(row.Item("KODS")), cmbKODS.FindStringExact(row.Item("KODS").ToString), -1)

        ' Prefix match against the coded items built in Load. For example, a value of 2 selects "2
        ' - предоставление резидентом…". A NULL value clears the selection.
        cmbPRIZ_POST.SelectedIndex = If(Not IsDBNull(row.Item("PRIZ_POST")), cmbPRIZ_POST.FindString(row.Item("PRIZ_POST").ToString), -1)


        chkPR_NOT_SALDO.Checked = Not IsDBNull(row.Item("PR_NOT_SALDO"))
        tbPR_N_RAZDEL_VBK.Text = row.Item("PR_N_RAZDEL_VBK").ToString
        chkKOR_GTD.Checked = Not IsDBNull(row.Item("KOR_GTD"))
        tbN_KOR_GTD.Text = row.Item("N_KOR_GTD").ToString
        tbPRIM_VBK_GR12.Text = row.Item("PRIM_VBK_GR12").ToString
        ' The load and authorisation times keep hours and minutes, unlike the other dates.
        tbD_LOAD.Text = If(Not IsDBNull(row.Item("D_LOAD")), Format(row.Item("D_LOAD"), "dd.MM.yyyy HH:mm"), "")
        tbD_AUTHORISE.Text = If(Not IsDBNull(row.Item("D_AUTHORISE")), Format(row.Item("D_AUTHORISE"), "dd.MM.yyyy HH:mm"), "")
        tbSPR_GUID.Text = row.Item("SPR_GUID").ToString
        tbU_ISB_ID.Text = row.Item("U_ISB_ID").ToString
        chkPR_911.Checked = Not IsDBNull(row.Item("PR_911"))
        chkPR_134.Checked = Not IsDBNull(row.Item("PR_134"))

        ' A non-empty column 12 note changes the declaration-field lock only in this case;
        ' otherwise the fields keep their current state.
        If tbPRIM_VBK_GR12.Text.Trim.Length > 0 Then
            SetDTFieldsReadOnly(False)
        End If
        SPR_CONFIRM_GTD_ID = row.Item("GTD_ID").ToString
        SPR_CONFIRM_STAT_ID = row.Item("STAT_ID").ToString
        btnShowGTD.Enabled = If(SPR_CONFIRM_GTD_ID.Length > 0 Or SPR_CONFIRM_STAT_ID.Length > 0, True, False)
        tbD_VVOZ_TOV.Text = If(Not IsDBNull(row.Item("D_VVOZ_TOV")), Format(row.Item("D_VVOZ_TOV"), "dd.MM.yyyy"), "")
        tbD_PRED_TAX.Text = If(Not IsDBNull(row.Item("D_PRED_TAX")), Format(row.Item("D_PRED_TAX"), "dd.MM.yyyy"), "")
        tbD_TAX.Text = If(Not IsDBNull(row.Item("D_TAX")), Format(row.Item("D_TAX"), "dd.MM.yyyy"), "")
        chkPR_PDT.Checked = Not IsDBNull(row.Item("PR_PDT"))
        chkPR_PERERAB.Checked = Not IsDBNull(row.Item("PR_PERERAB"))
        ' Any non-empty PR_CLOSE closes the document for editing.
        If row.Item("PR_CLOSE").ToString.Length > 0 Then
            PrReadOnly = True
        End If
        tbPRIM_VBK.Text = row.Item("PRIM_VBK").ToString
        tbVEKSEL.Text = row.Item("VEKSEL").ToString
        chkPR_PROC_PLAT.Checked = Not IsDBNull(row.Item("PR_PROC_PLAT"))
        chkPR_NEVOZVR.Checked = Not IsDBNull(row.Item("PR_NEVOZVR"))


        ' Known codes are shown with their description. Any other value is shown as stored, so new
        ' codes still appear.
        Select Case row.Item("PR_DU").ToString
            Case "0"
                tbPR_DU.Text = "0 - без особенностей"
            Case "1"
                tbPR_DU.Text = "1 - помещение товаров под таможенную процедуру свободной таможенной зоны или закрытие процедуры свободной таможенной зоны"
            Case Else
                tbPR_DU.Text = row.Item("PR_DU").ToString
        End Select

        ' Two-character codes: 00 and 01 are spelled out, and any other value is shown raw.
        Select Case row.Item("PR1_DU").ToString
            Case "00"
                tbPR1_DU.Text = "00 – без завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
            Case "01"
                tbPR1_DU.Text = "01 – завышение стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
            Case Else
                tbPR1_DU.Text = row.Item("PR1_DU").ToString
        End Select

        ' Known combinations 00, 01, 02 and 12 get descriptions; anything else is shown as stored.
        Select Case row.Item("PR_265FZ").ToString
            Case "00"
                tbPR_265FZ.Text = "00 – в ДТ отсутствуют информация о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 ст.2 265-ФЗ"
            Case "01"
                tbPR_265FZ.Text = "01 – наличие в ДТ информации о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 ч.4 ст.2 265-ФЗ"
            Case "02"
                tbPR_265FZ.Text = "02 – наличие в ДТ информации о товарах, включенных в ТН ВЭД под кодами, указанными в п.2 ч.4 ст.2 265-ФЗ"
            Case "12"
                tbPR_265FZ.Text = "12 – наличие в ДТ информации о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 ст.2 265-ФЗ"
            Case Else
                tbPR_265FZ.Text = row.Item("PR_265FZ").ToString
        End Select

        tbSUM1_265FZ.Text = row.Item("SUM1_265FZ").ToString
        tbSUM1_N_265FZ.Text = row.Item("SUM1_N_265FZ").ToString
        tbSUM2_265FZ.Text = row.Item("SUM2_265FZ").ToString
        tbSUM2_N_265FZ.Text = row.Item("SUM2_N_265FZ").ToString
        tbFTS_LETTER_NUMBER.Text = row.Item("FTS_LETTER_NUMBER").ToString
        tbFTS_LETTER_DATE.Text = If(Not IsDBNull(row.Item("FTS_LETTER_DATE")), Format(row.Item("FTS_LETTER_DATE"), "dd.MM.yyyy"), "")
        ' The box is checked when either the letter number or the letter date is present.
        chkPR_FTS_LETTER.Checked = If(tbFTS_LETTER_NUMBER.Text.Length > 0 Or tbFTS_LETTER_DATE.Text.Length > 0, True, False)
        ' Called only after every field above has been filled from the row.
        MakePrimVBK()
        ' NULL maps to -1 so that no third party is selected. DirectCast needs the column to hold
        ' a boxed Integer exactly, or it throws.
        If IsDBNull(row.Item("THIRD_PARTY_ID")) Then
            cmbTHIRD_PARTY.SelectedValue = -1
        Else
            cmbTHIRD_PARTY.SelectedValue = DirectCast(row.Item("THIRD_PARTY_ID"), Integer)
        End If

        ' The action is Edit here, so the authorised-persons tab is always filled from this row.
        Fill_TabUpolnom(row)

    End Sub
End Class

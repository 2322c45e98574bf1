' Prepares the confirming-document form. The constructor stores the action and the resident, PD
' and PS ids, and the Load handler uses them to fill the lookup lists, including the PS list from
' dbo.PS_SELECT. In Add mode Load sets default values; in any other mode it calls
' Read_SPR_CONFIRM. Afterwards it sets the caption and button states from the user's access rights
' and PrReadOnly. cmbPS items line up by index with the arrays aPS_ID_FrmPD and aPS_COLOR_FrmPD,
' and SetPS depends on that. Fill_KONTR_SROK_FROM_PS reads two term values for the PS stored in
' gCurID_PS_ID_Saved, so that id must be set before it is called.
Imports BCCAS.Data
Imports ClosedXML.Excel
Imports BCCAS.Security

Partial Public Class FrmPDD
    Inherits System.Windows.Forms.Form

    Dim DS_TYPES_CONFIRM_DOC As New DataSet
    Dim DS_VIOLATIONS        As New DataSet

    Dim PR_KOR_SPR_Visible As Boolean = False
    Dim PrReadOnly As Boolean = False
    Dim _dog_id As Integer = 0
    Dim _dog_npp As Integer = 0
    Dim RCFortbDATE_KONTR_SROK As Boolean = True
    Dim RCFortD_PRED_STAT As Boolean = True
    Dim DS_UpolnomRID As New DataSet
    Dim DS_UpolnomBID As New DataSet
    Dim DS_CONFIRM_DOC As New DataSet
    Dim strVID_KONTR As String = ""
    Dim SPR_CONFIRM_GTD_ID As String = ""
    Dim SPR_CONFIRM_STAT_ID As String = ""
    Dim SaveNumberSpravki As String = ""

#Region " Evvents "

    ''' <summary>
    ''' Only stores the arguments; all loading happens in FrmPDD_Load, which reads these fields.
    ''' </summary>
    Public Sub New(action As Action, resident_id As Int32, Optional pd_id As Int32 = 0, Optional ps_id As Int32 = 0)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        _userOperation = action
        _resident_id = resident_id
        _pd_id = pd_id
        _ps_id = ps_id
    End Sub

    ''' <summary>
    ''' PS id that Fill_KONTR_SROK_FROM_PS queries with; Add mode resets it to 0, and it is set from
    ''' _ps_id when a PS id is passed in.
    ''' </summary>
    Dim gCurID_PS_ID_Saved As Integer = 0

    Private Sub FrmPDD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer = 0

        TabSPR_CONFIRM.SelectedTab = TabOSNOV
        ' Disposing the tab page removes it from the tab control, so it is never shown.
        TabNotVisible.Dispose()

        ReadPrivateIniForTunerSPR_CONFIRMD()

        RadioBtnOldSPR.Checked = True
        RadioBtnNewSPR.Checked = False

        ' Filled before FillcmbPS because FillcmbPS sends @TYPE based on
        ' cmbPRIZ_138.SelectedIndex.
        FillInstructionIdentification(cmbPRIZ_138, "PD")

        FillcmbPS()

        ' PS-related inputs are usable only when the resident has at least one PS; an empty list,
        ' including one left empty by a failed query, disables them all.
        If cmbPS.Items.Count > 0 Then
            btnFindPS.Enabled = True
            RadioBtnOldSPR.Enabled = True
            RadioBtnNewSPR.Enabled = True
            cmbNumberSpravki.Enabled = True
            tbD_PRED.Enabled = True
            tbD_PRED_BANK.Enabled = True
            tbD_ACCEPT.Enabled = True
            tbNPP.Enabled = True
            tbNPP_First.Enabled = True
            tbNPP_Last.Enabled = True
            tbDOLUpolnomB.Enabled = True
            cmbFIOUpolnomB.Enabled = True
            tbDOLUpolnomR1.Enabled = True
            cmbFIOUpolnomR1.Enabled = True
            tbDOLUpolnomR2.Enabled = True
            cmbFIOUpolnomR2.Enabled = True
        Else
            btnFindPS.Enabled = False
            RadioBtnOldSPR.Enabled = False
            RadioBtnNewSPR.Enabled = False
            cmbNumberSpravki.Enabled = False
            tbD_PRED.Enabled = False
            tbD_PRED_BANK.Enabled = False
            tbD_ACCEPT.Enabled = False
            tbNPP.Enabled = False
            tbNPP_First.Enabled = False
            tbNPP_Last.Enabled = False
            tbDOLUpolnomB.Enabled = False
            cmbFIOUpolnomB.Enabled = False
            tbDOLUpolnomR1.Enabled = False
            cmbFIOUpolnomR1.Enabled = False
            tbDOLUpolnomR2.Enabled = False
            cmbFIOUpolnomR2.Enabled = False
        End If

        cmbKODD.Items.Clear()

        cmbVALP.Items.Clear()
        cmbNameVALP.Items.Clear()

        If VALWRead_For_2(cmbVALP, cmbNameVALP) = 0 Then
            cmbVALP.SelectedIndex = -1
            cmbNameVALP.SelectedIndex = -1
        End If

        ' The currency code and name lists are copied from the P pair, so index n means the same
        ' currency in all four combos.
        cmbVALK.Items.Clear()
        For i = 0 To cmbVALP.Items.Count - 1
            cmbVALK.Items.Add(cmbVALP.Items(i))
        Next i
        cmbVALK.SelectedIndex = -1
        ' Bug #57179
        cmbVALK.Text = ""

        cmbNameVALK.Items.Clear()
        For i = 0 To cmbNameVALP.Items.Count - 1
            cmbNameVALK.Items.Add(cmbNameVALP.Items(i))
        Next i
        cmbNameVALK.SelectedIndex = -1

        ' The numeric prefix of each entry equals SelectedIndex + 1.
        cmbTYPE.Items.Clear()
        cmbTYPE.Items.Add("1 - Экспорт")
        cmbTYPE.Items.Add("2 - Импорт")
        cmbTYPE.Items.Add("3 - Услуги резидента")
        cmbTYPE.Items.Add("4 - Услуги нерезидента")
        cmbTYPE.SelectedIndex = -1
        cmbTYPE.Enabled = False

        FillTabPodpisi()

        cmbPRIZ_POST.Items.Clear()
        cmbPRIZ_POST.Items.Add("1 – исполнение резидентом обязательств по контракту в счет ранее полученного аванса от нерезидента")
        cmbPRIZ_POST.Items.Add("2 - предоставление резидентом коммерческого кредита нерезиденту в виде отсрочки оплаты")
        cmbPRIZ_POST.Items.Add("3 - исполнение нерезидентом обязательств по контракту в счет ранее полученного аванса от резидента")
        cmbPRIZ_POST.Items.Add("4 - предоставление нерезидентом коммерческого кредита резиденту в виде отсрочки оплаты")
        cmbPRIZ_POST.Items.Add("5 - непредставление СПД в соответствии с абз.6 п.8.8 181-И")
        cmbPRIZ_POST.SelectedIndex = -1

        cmbKODS.Items.Clear()
        cmbName_KODS.Items.Clear()
        If CountryRead(cmbName_KODS, cmbKODS) = 0 Then
            cmbKODS.SelectedIndex = -1
            cmbName_KODS.SelectedIndex = -1
        End If

        ' Provisional state, which is recomputed further down once the record is loaded.
        BtnAutor.Text = "Авторизовать"
        BtnAutor.Enabled = False

        ' Disabled here; Enabled_gb168T near the end decides the final state.
        gb168T.Enabled = False
        tbD_PRED_STAT.Enabled = False

        cmbKONTR_SROK.Items.Clear()
        cmbKONTR_SROK.Items.Add("0000")
        cmbKONTR_SROK.Items.Add("НДАН")
        cmbKONTR_SROK.Items.Add("СВТР")
        cmbKONTR_SROK.SelectedIndex = -1
        cmbKONTR_SROK.Enabled = False

        cmbNumberSpravki.Items.Clear()

        FillTabThird_Party(0)

        If _userOperation = Action.Add Then

            gCurID_PS_ID_Saved = 0

            _dog_id = 0
            _dog_npp = 0

            tbD_DOC.Focus()
            cmbDIRECTION.Enabled = False
            cmbTYPE.Enabled = False
            cmbPRIZ_POST.Enabled = False
            tbD_OZHID.Enabled = False
            cmbKODS.Enabled = False
            cmbName_KODS.Enabled = False
            tbN_KOR.Enabled = False
            tbD_IZM_FOR_KOR.Enabled = False

            ' Default instruction in Add mode: a base date of 15.06.2019 gives index 2, and
            ' 28.02.2018 gives index 1. This works only if FormatDateForEqual returns values that
            ' compare in date order.
            If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.03.2018") Then
                cmbPRIZ_138.SelectedIndex = 2
            Else
                cmbPRIZ_138.SelectedIndex = 1
            End If
            FillCmbKODD()

            lbPR_N_RAZDEL_VBK.Visible = False
            tbPR_N_RAZDEL_VBK.Visible = False

        Else
            Read_SPR_CONFIRM()
        End If

        ' These lines run after the Add/Read branch, so they see the PrReadOnly value and text-box
        ' contents that branch left. A mode other than Add with Edit rights and PrReadOnly False
        ' gives the edit caption. Otherwise the caption is the view caption, with a suffix when
        ' PrReadOnly is True.
        Me.Text = If(_userOperation = Action.Add, "Добавление подтверждающего документа", _
                     If(Not PrReadOnly AndAlso IsAccess(MDIForm.PD, BCCAS.Security.User.Access.Edit), "Редактирование подтверждающего документа", _
                        "Просмотр подтверждающего документа" & If(PrReadOnly, " (информация закрыта для редактирования)", "")))
        cmdAdd.Text = If(_userOperation = Action.Add, "Добавить", "Сохранить")

        ' Add needs the Insert right; Edit needs the Edit right and PrReadOnly False. Any other
        ' action leaves the button disabled.
        cmdAdd.Enabled = (_userOperation = Action.Add AndAlso IsAccess(MDIForm.PD, BCCAS.Security.User.Access.Insert)) Or _
                         (_userOperation = Action.Edit AndAlso IsAccess(MDIForm.PD, BCCAS.Security.User.Access.Edit) AndAlso Not PrReadOnly)

        ' The button text toggles between authorise and cancel depending on whether tbD_AUTHORISE
        ' holds text. The button is enabled only in Edit mode, with Edit rights and a non-empty
        ' tbD_LOAD.
        BtnAutor.Text = If(tbD_AUTHORISE.Text.Length > 0, "Отменить авторизацию", "Авторизовать")
        BtnAutor.Enabled = _userOperation = Action.Edit AndAlso IsAccess(MDIForm.PD, BCCAS.Security.User.Access.Edit) AndAlso tbD_LOAD.Text.Length > 0

        btnTuner.Enabled = IsAccess(MDIForm.PD, BCCAS.Security.User.Access.Insert) Or IsAccess(MDIForm.PD, BCCAS.Security.User.Access.Edit)

        chkStream.Visible = _userOperation = Action.Add

        SetLabelsBold(Me)

        ' Selecting the main tab again makes the form open on it, whatever the steps above
        ' selected.
        TabSPR_CONFIRM.SelectedTab = TabOSNOV

        cmbPS.Focus()

        ' Index 0 of cmbPRIZ_138 switches the label to the customs-declaration wording; every
        ' other index uses the PD wording.
        If cmbPRIZ_138.SelectedIndex = 0 Then
            lbN_GTD.Text = "Номер таможенной декларации"
        Else
            lbN_GTD.Text = "Номер ПД"
        End If

        Enabled_gb168T()

        ' A PS given by the caller is fixed: the combo is locked and the find and clear buttons
        ' are hidden. Its id is then stored for Fill_KONTR_SROK_FROM_PS.
        If _ps_id > 0 Then

            cmbPS.Enabled = False
            btnFindPS.Visible = False
            BtnClrPS.Visible = False

            SetPS(_ps_id)
            gCurID_PS_ID_Saved = _ps_id
        End If


    End Sub

    ''' <summary>
    ''' Loads the display and duplicate-check settings into shared flags. Message keys pass "7" as
    ''' the second argument to Inifile.Read, and duplicate-check keys pass "0".
    ''' </summary>
    Public Shared Sub ReadPrivateIniForTunerSPR_CONFIRMD()
        blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS = BCCAS.Current.Inifile.Read("TUNER_SPR_CONFIRMD_MSG_CHECK_D_END_PS", "7")
        blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS = BCCAS.Current.Inifile.Read("TUNER_SPR_CONFIRMD_MSG_CHECK_D_CLOSE_PS", "7")
        blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS = BCCAS.Current.Inifile.Read("TUNER_SPR_CONFIRMD_MSG_CHECK_SUMK_PS", "7")
        blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS = BCCAS.Current.Inifile.Read("TUNER_SPR_CONFIRMD_MSG_CHECK_D_PS", "7")
        blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC = BCCAS.Current.Inifile.Read("TUNER_SPR_CONFIRMD_MSG_CHECK_PR_NOT_CALC", "7")

        blnTunerSPR_CONFIRMDDoublePS = BCCAS.Current.Inifile.Read("TUNER_SPR_CONFIRMD_DOUBLE_CHECK_PS", "0")
        blnTunerSPR_CONFIRMDDoubleD_DOC = BCCAS.Current.Inifile.Read("TUNER_SPR_CONFIRMD_DOUBLE_CHECK_D_DOC", "0")
        blnTunerSPR_CONFIRMDDoubleKODD = BCCAS.Current.Inifile.Read("TUNER_SPR_CONFIRMD_DOUBLE_CHECK_KODD", "0")
        blnTunerSPR_CONFIRMDDoubleDIRECTION = BCCAS.Current.Inifile.Read("TUNER_SPR_CONFIRMD_DOUBLE_CHECK_DIRECTION", "0")
        blnTunerSPR_CONFIRMDDoubleN_GTD = BCCAS.Current.Inifile.Read("TUNER_SPR_CONFIRMD_DOUBLE_CHECK_N_GTD", "0")
        blnTunerSPR_CONFIRMDDoubleVALP = BCCAS.Current.Inifile.Read("TUNER_SPR_CONFIRMD_DOUBLE_CHECK_VALP", "0")
        blnTunerSPR_CONFIRMDDoubleSUMP = BCCAS.Current.Inifile.Read("TUNER_SPR_CONFIRMD_DOUBLE_CHECK_SUMP", "0")
        blnTunerSPR_CONFIRMDDoubleVALK = BCCAS.Current.Inifile.Read("TUNER_SPR_CONFIRMD_DOUBLE_CHECK_VALK", "0")
        blnTunerSPR_CONFIRMDDoubleSUMK = BCCAS.Current.Inifile.Read("TUNER_SPR_CONFIRMD_DOUBLE_CHECK_SUMK", "0")
    End Sub

#End Region

#Region " PS "


    ''' <summary>
    ''' Selects the cmbPS item whose id in aPS_ID_FrmPD equals PS_ID. For example, with ids {10, 20,
    ''' 0}, SetPS(20) selects index 1. If the item is already selected, nothing changes; if no id
    ''' matches, the selection is left as it was.
    ''' </summary>
    Private Sub SetPS(PS_ID As Integer)

        If cmbPS.SelectedIndex >= 0 AndAlso aPS_ID_FrmPD(cmbPS.SelectedIndex) = PS_ID Then Exit Sub

        ' The scan also covers the trailing slot that FillcmbPS leaves at 0, so only a PS_ID of 0
        ' could match it.
        For i As Integer = 0 To aPS_ID_FrmPD.Length - 1
            If aPS_ID_FrmPD(i) = PS_ID Then
                cmbPS.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    Private Sub FillcmbPS()

        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT", CommandType.StoredProcedure)

        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@TYPE", If((cmbPRIZ_138.SelectedIndex) = 0, 1, 0))
        End With

        Dim qi = BCCAS.Security.Sql.ExecuteQuery(cmd)

        ' On a failed query the method leaves before clearing, so the combo and arrays keep their
        ' previous contents.
        If qi.Status <> 0 Then
            BCCAS.Message.Error("Ошибка чтения информации об УК Клиента Банка.", qi.Error, Me.Text)
            Exit Sub
        End If

        cmbPS.Items.Clear()
        ' Each array starts with one slot and grows to i + 1 per row, so two rows give a length of
        ' 3. Element i always pairs with combo item i, and the extra last slot holds the default
        ' value.
        ReDim aPS_ID_FrmPD(0)
        ReDim aPS_COLOR_FrmPD(0)

        Dim i As Integer = 0

        For Each dr As DataRow In qi.DT.Rows
            cmbPS.Items.Add(dr("N_PS").ToString)
            ReDim Preserve aPS_ID_FrmPD(i + 1)
            aPS_ID_FrmPD(i) = CInt(dr("PS_ID").ToString)

            ReDim Preserve aPS_COLOR_FrmPD(i + 1)
            ' Rows with any non-null PRIZ_NOT_USE get gray as their colour; all other rows get
            ' black.
            If Not IsDBNull(dr("PRIZ_NOT_USE")) Then
                aPS_COLOR_FrmPD(i) = Color.Gray
            Else
                aPS_COLOR_FrmPD(i) = Color.Black
            End If
            i += 1
        Next

        ' Clearing the selection and cmbNumberSpravki leaves no PS chosen after a reload.
        cmbPS.SelectedIndex = -1
        cmbNumberSpravki.Items.Clear()
    End Sub


#End Region

    ''' <summary>
    ''' Shows two term values for the PS in gCurID_PS_ID_Saved. F1_R62_SROK goes to tbKONTR_SROK_PS,
    ''' and KONTR_SROK, trimmed, goes to tbKONTR_SROK_DOGOVOR. A database null in either column
    ''' clears its box.
    ''' </summary>
    Private Sub Fill_KONTR_SROK_FROM_PS()
        Dim ds As New DataSet

        Try
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_BY_ID_KONTR_SROK  @BANK_ID     = @BANK_ID" & _
                                                                                      ", @RESIDENT_ID = @RESIDENT_ID" & _
                                                                                      ", @PS_ID       = @PS_ID", _
                                                    gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            ' In Add mode this is 0 until a PS id is stored, so the query is sent with PS id 0.
            da.SelectCommand.Parameters.AddWithValue("@PS_ID", gCurID_PS_ID_Saved)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)
            ' When no row comes back, the method reports an error and leaves both text boxes
            ' unchanged.
            If ds.Tables(0).Rows.Count <= 0 Then
                MsgError("Отсутствует информация о Контракте или УК не найден.", Me.Text)
                Exit Sub
            Else
                If IsDBNull(ds.Tables(0).Rows(0).Item("F1_R62_SROK")) Then
                    tbKONTR_SROK_PS.Text = ""
                Else
                    tbKONTR_SROK_PS.Text = ds.Tables(0).Rows(0).Item("F1_R62_SROK").ToString
                End If
                If IsDBNull(ds.Tables(0).Rows(0).Item("KONTR_SROK")) Then
                    tbKONTR_SROK_DOGOVOR.Text = ""
                Else
                    tbKONTR_SROK_DOGOVOR.Text = ds.Tables(0).Rows(0).Item("KONTR_SROK").ToString.Trim
                End If
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы PS." & vbNewLine & ex.ToString, Me.Text)
        Finally
            ' The Finally block runs on every path, including the early exit and the error path,
            ' so gConString is closed each time.
            gConString.Close()
        End Try
    End Sub

End Class

' Adds, edits or views one payment record of a resident. The constructor only stores the operation
' and ids. The Load handler fills every lookup combo through the VK readers. It then either
' prepares a new record (next free number, optional prefill from a VO or a source payment, the
' current PS) or reads the existing one. Caption and button availability are set last, from access
' rights and PrReadOnly. The datasets and flags declared here are filled during Load and shared
' with the rest of the class.
Imports BCCAS

Partial Public Class FrmOplataD
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stays False for almost all of Load and is set True only just before the PS passed to the
    ''' constructor is selected at its end.
    ''' </summary>
    Dim PrAutiFillOnlyOpenPS As Boolean = False
    Dim DS_PS As New DataSet
    Dim DS_KODOP As New DataSet
    Dim DS_KODOP_ALL As New DataSet
    ''' <summary>
    ''' Never placed on the form; Load fills it with the same SQL as cmbKODOP, so it starts with the
    ''' same items, kept apart from the visible list.
    ''' </summary>
    Dim cmbKODOP_ALL As New ComboBox
    Dim DS_VID_USLUG As New DataSet
    Dim DS_F402_KODOP As New DataSet
    Dim DS_VID_DIRECTION As New DataSet
    ''' <summary>
    ''' Starts as None and is replaced in Load by the type of the owning MDI form, so it is only
    ''' meaningful after Load.
    ''' </summary>
    Dim Parent_Form As MDI.MDIForm = MDI.MDIForm.None
    Dim F402_KODOP As String = ""
    Dim F402_VID_USLUG As String = ""

    Dim _dog_id As Integer = 0
    Dim _dog_npp As Integer = 0
    Dim RCFortbDATE_KONTR_SROK As Boolean = True
    Public sHeaderTextForCopyOplata As String = ""

    Dim PrReadOnly As Boolean = False
    Dim DS_VIOLATIONS As New DataSet

    Dim sD_REFER As String = ""
    Dim Prev_PR_USLUG As String = ""
    Dim sD_VAL_PREV As String = ""

    ''' <summary>
    ''' The optional ids default to 0, and Load treats any value not above 0 as not given. For
    ''' example, vo_id = 0 skips the VO prefill.
    ''' </summary>
    Public Sub New(action As Action, resident_id As Integer, Optional opl_id As Integer = 0, Optional ps_id As Integer = 0, Optional vo_id As Integer = 0)

        ' Этот вызов является обязательным для конструктора.
        InitializeComponent()
        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        _userOperation = action
        _resident_id = resident_id
        _opl_id = opl_id
        _ps_id = ps_id
        _vo_id = vo_id
    End Sub
    ''' <summary>
    ''' Order matters here: cmbPRIZ_138 is set before the direction list and the operation-code SQL
    ''' are built, because both take its index.
    ''' </summary>
    Private Sub FrmOplataD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Counter_1 As Integer = 0
        Dim Counter_2 As Integer = 0
        Dim Found, Counter As Integer

        ' Disposing the page takes it out of tabOPLATA_D. tabOPLATA is selected first: under Mono a
        ' page selected after the selected one is disposed stays hidden.
        tabOPLATA_D.SelectedTab = tabOPLATA
        TabNotVisible.Dispose()

        ReadPrivateIniForTunerOplataD()

        VK.FillInstructionIdentification(cmbPRIZ_138, "")

        If Current.User.IsAUDIT Then BtnAdd.Enabled = False

        Dim Sql As String

        Parent_Form = MDI.GetMDIFormType(Me.Owner)

        cmbPRIZ_REASON_KOR.Items.Clear()
        cmbPRIZ_REASON_KOR.Items.Add("")
        cmbPRIZ_REASON_KOR.Items.Add("изменился код ВО")
        cmbPRIZ_REASON_KOR.Items.Add("изменился ожидаемый срок")
        cmbPRIZ_REASON_KOR.Items.Add("изменился код ВО и ожидаемый срок")
        cmbPRIZ_REASON_KOR.Items.Add("изменился иной реквизит")

        cmbPRIZ_REASON_KOR.SelectedIndex = -1
        cmbPRIZ_REASON_KOR.Enabled = False
        tbBIK_UPOLNOMB.Enabled = False
        tbPRIM_IN_PART_BANK_USLUG.Enabled = False

        ' Both dates go through FormatDateForEqual so they compare as strings. A base date of
        ' 15.02.2018 gives index 1; 01.03.2018 or later gives index 2.
        If Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.03.2018") Then
            cmbPRIZ_138.SelectedIndex = 2
        Else
            cmbPRIZ_138.SelectedIndex = 1
        End If

        cmbDIRECTION.Items.Clear()
        ' The date passed follows the PRIZ_138 index: 2 gives 01.10.2022, 1 gives 01.10.2012 and 0
        ' gives 28.10.2008. At this point the index is always 1 or 2. A zero result clears the
        ' selection, and the same pattern follows for the other readers.
        Found = VK.Read_DIRECTION(cmbDIRECTION, IIf(cmbPRIZ_138.SelectedIndex > 0, If(cmbPRIZ_138.SelectedIndex = 2, "01.10.2022", "01.10.2012"), "28.10.2008"), Me.Name, True)
        If Found = 0 Then
            cmbDIRECTION.SelectedIndex = -1
        End If

        VK.Read_Schet2(_resident_id, cmbNumSchet, btnFindSchet, 0)
        Sql = ""
        ' tbD_REFER is read before any record is loaded, so it holds only what the form starts
        ' with. Both operation-code lists below are built from this one SQL.
        Sql = VK.DefProvDate(cmbPRIZ_138.SelectedIndex, tbD_REFER.Text.Trim())

        cmbKODOP.Items.Clear()
        DS_KODOP.Clear()
        Found = VK.Read_VIDOP_DS(cmbKODOP, DS_KODOP, Sql)
        If Found = 0 Then
            cmbKODOP.SelectedIndex = -1
        End If

        btnTuningKODOP.Enabled = False 'Откл тюнинг При Добавл записи

        cmbKODOP_ALL.Items.Clear()
        DS_KODOP_ALL.Clear()
        Found = VK.Read_VIDOP_DS(cmbKODOP_ALL, DS_KODOP_ALL, Sql)

        cmbVALP.Items.Clear()
        cmbNameVALP.Items.Clear()
        Found = VK.VALWRead_For_2(cmbVALP, cmbNameVALP)
        If Found = 0 Then
            cmbVALP.SelectedIndex = -1
            cmbNameVALP.SelectedIndex = -1
        End If

        cmbVALK.Items.Clear()
        cmbNameVALK.Items.Clear()
        Found = VK.VALWRead_For_2(cmbVALK, cmbNameVALK)
        If Found = 0 Then
            cmbVALK.SelectedIndex = -1
            cmbNameVALK.SelectedIndex = -1
        End If

        cmbPS.Items.Clear()
        DS_PS.Clear()
        Found = VK.Read_PS(cmbPS, DS_PS, _resident_id)
        If Found = 0 Then
            cmbPS.SelectedIndex = -1
        End If

        cmbTYPE.Items.Clear()
        cmbTYPE.Items.Add("1 - ЭКСПОРТ")
        cmbTYPE.Items.Add("2 - ИМПОРТ")
        cmbTYPE.Items.Add("3 - УСЛУГИ РЕЗИДЕНТА")
        cmbTYPE.Items.Add("4 - УСЛУГИ НЕРЕЗИДЕНТА")
        cmbTYPE.SelectedIndex = -1
        cmbTYPE.Enabled = False

        cmbTYPE_99010.Items.Clear()
        cmbTYPE_99010.Items.Add("1 - ОСНОВНОЙ ДОЛГ")
        cmbTYPE_99010.Items.Add("2 - ПРОЦЕНТНЫЕ ПЛАТЕЖИ")
        cmbTYPE_99010.SelectedIndex = -1
        cmbTYPE_99010.Enabled = False

        cmbKODS.Items.Clear()
        cmbKODS_Name.Items.Clear()
        Found = VK.CountryRead(cmbKODS_Name, cmbKODS)
        If Found = 0 Then
            cmbKODS.SelectedIndex = -1
            cmbKODS_Name.SelectedIndex = -1
        End If

        ' Copies codes and names pairwise by index, so it relies on CountryRead filling both
        ' combos with the same number of items in matching order.
        For Counter_1 = 0 To cmbKODS.Items.Count - 1
            cmbKODS_IN_BANK.Items.Add(cmbKODS.Items(Counter_1))
            cmbKodsInBank_CountryName.Items.Add(cmbKODS_Name.Items(Counter_1))
        Next

        FillTab_ZarubezhSchet(0)

        Tuner_PRIZ_OUT()

        FillTabIn_Partner(0)
        FillTabIn_Partner_Bank(0)
        FillTabThird_Party(0)

        Read_VID_USLUG("")
        cmbF402_KODOP.Items.Clear()
        Found = VK.Read_F402_KODOP_DS(cmbF402_KODOP, DS_F402_KODOP)
        If Found = 0 Then
            cmbF402_KODOP.SelectedIndex = -1
        End If

        Prev_PR_USLUG = "cmbVID_USLUG"

        cmbVID_DIRECTION.Items.Clear()
        cmbVID_DIRECTION.Items.Add("")
        ' A blank first item lets the direction be cleared. The date is the entered currency date
        ' if there is one, otherwise the base date. Editing later refills this list with "2"
        ' instead of "1" when an F402 code is chosen.
        Found = VK.Read_VID_DIRECTION(cmbVID_DIRECTION, DS_VID_DIRECTION, IIf(tbD_VAL.Text.Trim.Length > 0, tbD_VAL.Text.Trim, Format(Common.gBaseDate, "dd.MM.yyyy")), "1")
        If Found = 0 Then
            cmbVID_DIRECTION.SelectedIndex = -1
            cmbVID_DIRECTION_FIRST.Items.Clear()
            For Counter_1 = 0 To cmbVID_DIRECTION.Items.Count - 1
                cmbVID_DIRECTION_FIRST.Items.Add(cmbVID_DIRECTION.Items(Counter_1))
            Next
            cmbVID_DIRECTION_FIRST.SelectedIndex = -1
        End If

        cmbKODOP_FIRST.Items.Clear()
        ' cmbKODOP_FIRST gets a copy of the operation codes as loaded, with nothing selected.
        For Counter_1 = 0 To cmbKODOP.Items.Count - 1
            cmbKODOP_FIRST.Items.Add(cmbKODOP.Items(Counter_1))
        Next
        cmbKODOP_FIRST.SelectedIndex = -1

        cmbKOD_VAL.Items.Clear()
        cmbNameKOD_VAL.Items.Clear()
        Found = VK.VALWRead_For_2(cmbKOD_VAL, cmbNameKOD_VAL)

        If Found = 0 Then
            cmbKOD_VAL.SelectedIndex = -1
            cmbNameKOD_VAL.SelectedIndex = -1
        End If

        cmbPRIM_KODS.Items.Clear()
        cmbPRIM_NAMES.Items.Clear()
        Found = VK.CountryRead(cmbPRIM_NAMES, cmbPRIM_KODS)

        If Found = 0 Then
            cmbPRIM_KODS.SelectedIndex = -1
            cmbPRIM_NAMES.SelectedIndex = -1
        End If

        cmbPRIM_KODS_DOLG.Items.Clear()
        cmbPRIM_NAMES_DOLG.Items.Clear()
        Found = VK.CountryRead(cmbPRIM_NAMES_DOLG, cmbPRIM_KODS_DOLG)

        If Found = 0 Then
            cmbPRIM_KODS_DOLG.SelectedIndex = -1
            cmbPRIM_NAMES_DOLG.SelectedIndex = -1
        End If

        cmbPR_CASH.Items.Clear()
        cmbPR_CASH.Items.Add("")
        cmbPR_CASH.Items.Add("НК - получение / передача наличных средств")
        cmbPR_CASH.Items.Add("НС - зачисление наличных средств на счёт резидента в УБ")
        ' Setting index 0 and then -1 raises the selection change twice and leaves nothing
        ' selected before Tuner_CASH runs.
        cmbPR_CASH.SelectedIndex = 0
        cmbPR_CASH.SelectedIndex = -1

        Tuner_CASH()

        cmbKONTR_SROK.Items.Clear()
        cmbKONTR_SROK.Items.Add("0000")
        cmbKONTR_SROK.Items.Add("НДАН")
        cmbKONTR_SROK.Items.Add("СВТР")
        cmbKONTR_SROK.Enabled = False
        FillGrafVozvr()

        If _userOperation = Action.Add Then

            ' Without a resident the handler exits here. That skips the caption, buttons, number
            ' and PS setup below, which keep their initial state.
            If _resident_id <= 0 Then
                Common.MsgError("Выберите Клиента Банка.", MyBase.Text)
                Exit Sub
            End If

            ' The PRIZ_138 index is set again because the tuners called above run after the first
            ' assignment.
            If Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.03.2018") Then
                cmbPRIZ_138.SelectedIndex = 2
            Else
                cmbPRIZ_138.SelectedIndex = 1
            End If

            _dog_id = 0
            _dog_npp = 0

            ' When both ids are given, the VO prefill runs first and ReadOplataInfo(True) runs
            ' after it.
            If _vo_id > 0 Or _opl_id > 0 Then

                If _vo_id > 0 Then
                    FillFromSPR_VAL_OPR()
                End If

                If _opl_id > 0 Then
                    ReadOplataInfo(True)
                End If
            Else
                ' The PS from the main window's current selection is used only when it belongs to
                ' this resident. The row index found in DS_PS is used as the combo index, so
                ' Read_PS must fill both in the same order.
                If MDI.CurrentID.RESIDENT_ID = _resident_id And MDI.CurrentID.PS_ID <> 0 Then
                    For Counter_2 = 0 To DS_PS.Tables(0).Rows.Count - 1
                        If MDI.CurrentID.PS_ID = CInt(DS_PS.Tables(0).Rows(Counter_2).Item("PS_ID")) Then
                            cmbPS.SelectedIndex = Counter_2
                            Exit For
                        End If
                    Next
                End If
            End If

            Try
                ' A result of 0 or less, or any exception, leaves the number blank rather than
                ' failing the load.
                Counter = VK.NextFreeOplataNPP(_resident_id)

                If Counter > 0 Then
                    tbNPP.Text = Counter
                Else
                    tbNPP.Text = ""
                End If
            Catch ex As Exception
                tbNPP.Text = ""
            End Try
        Else
            '-----  Читаем запись
            ReadOplataInfo(False)

            F402TunerFields("")
            ' A non-empty F402 operation code switches the direction list to kind "2"; otherwise
            ' kind "1" is used.
            ReFillVID_DIRECTION(IIf(cmbF402_KODOP.Text.Trim.Length > 0, "2", "1"))
        End If

        ' Add always gives the add caption. Edit needs ViewEdit access and a record not closed for
        ' editing; otherwise the view caption is used, with a note when the record is closed.
        ' Shown looks for the copy marker carried by sHeaderTextForCopyOplata.
        MyBase.Text = If(_userOperation = Action.Add, "Добавление платежа",
                   If(Not PrReadOnly AndAlso MDI.IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.ViewEdit),
                       "Редактирование платежа" & sHeaderTextForCopyOplata,
                       "Просмотр платежа" & sHeaderTextForCopyOplata & If(PrReadOnly, " (информация закрыта для редактирования)", "")))

        BtnAdd.Text = If(_userOperation = Action.Add, "Добавить", "Сохранить")

        ' And binds tighter than Or, so this reads as (Add and View) or (Edit and ViewEdit and not
        ' read-only). For example, editing a closed record disables saving even with ViewEdit.
        BtnAdd.Enabled = (If(_userOperation = Action.Add AndAlso
                              MDI.IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.View) Or
                              _userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.ViewEdit) AndAlso Not PrReadOnly, True, False))
        ' The audit check is repeated because the line above recomputes Enabled and would
        ' otherwise undo the earlier disabling.
        If Current.User.IsAUDIT Then BtnAdd.Enabled = False

        BtnAutor.Text = If(tbD_AUTHORISE.Text.Length > 0, "Отменить авторизацию", "Авторизовать")
        ' Authorization is offered only in Edit mode, with ViewEdit access, and only once the load
        ' date field holds text.
        BtnAutor.Enabled = If(_userOperation = Action.Edit AndAlso
                               MDI.IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.ViewEdit) AndAlso tbD_LOAD.Text.Length > 0, True, False)

        btnTuner.Enabled = MDI.IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.View) Or MDI.IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.ViewEdit)

        ' Stream entry is shown only for a fresh add that copies neither a VO nor a payment.
        chkStream.Visible = If(_userOperation = Action.Add AndAlso _vo_id = 0 AndAlso _opl_id = 0, True, False)

        Common.SetLabelsBold(Me)
        TunerFields138I()

        tabOPLATA_D.SelectedTab = tabOPLATA

        cmbPR_PRED_DOC.Focus()
        cmbPR_PRED_DOC.Select()

        ' A PS given to the constructor overrides any earlier choice. It is searched for only when
        ' nothing is selected or a different PS is. The PS controls are then locked even if no row
        ' matched.
        PrAutiFillOnlyOpenPS = True
        If _ps_id > 0 Then
            If cmbPS.SelectedIndex < 0 Or
               (cmbPS.SelectedIndex >= 0 AndAlso _ps_id <> DS_PS.Tables(0).Rows(cmbPS.SelectedIndex).Item("PS_ID")) Then
                For Counter_1 = 0 To DS_PS.Tables(0).Rows.Count - 1
                    If _ps_id = CInt(DS_PS.Tables(0).Rows(Counter_1).Item("PS_ID")) Then
                        cmbPS.SelectedIndex = Counter_1
                        Exit For
                    End If
                Next
            End If
            cmbPS.Enabled = False
            btnFindPS.Enabled = False
            BtnClrPS.Enabled = False
        End If

        FillDT()
        ' The UK's partner kept as entering the UK field keeps it: Mono's closing validates every field, entered or not.
        cmbPS_GotFocus(cmbPS, EventArgs.Empty)
    End Sub
    Private Sub ReadPrivateIniForTunerOplataD()
        ' Each setting falls back to its default when the ini has no value. The defaults are "7"
        ' or "0", and the checks elsewhere in the form read these globals.
        [GLOBAL].blnTunerOplataDAutoFillInPartner = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_IN_PARTNER", "7")
        [GLOBAL].blnTunerOplataDAutoFillD_SPR_PRED = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_D_SPR_PRED", "0")
        [GLOBAL].blnTunerOplataDAutoFillVID_USLUG = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_VID_USLUG", "7")
        [GLOBAL].blnTunerOplataDViewMsgEditPS = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_EDIT_PS", "7")
        [GLOBAL].blnTunerOplataDViewMsgCHECK_D_END_PS = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_CHECK_D_END_PS", "7")
        [GLOBAL].blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_CHECK_F2_R62_G3_DATE_PS", "7")
        [GLOBAL].blnTunerOplataDViewMsgCHECK_D_CLOSE_PS = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_CHECK_D_CLOSE_PS", "7")
        [GLOBAL].blnTunerOplataDViewMsgCHECK_SUMK_PS = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_CHECK_SUMK_PS", "7")
        [GLOBAL].blnTunerOplataDViewMsgCHECK_TYPE_SCHET = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_CHECK_TYPE_SCHET", "0")
        [GLOBAL].blnTunerOplataDViewMsgCHECK_DIR_and_KODOP = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_CHECK_DIR_and_KODOP", "7")
        [GLOBAL].blnTunerOplataDViewMsgCHECK_D_PS = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_CHECK_D_PS", "7")
        [GLOBAL].blnTunerOplataDViewMsgCHECK_CUR_MONTH = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_CHECK_CUR_MONTH", "0")
        [GLOBAL].blnTunerOplataDViewMsgCHECK_00000 = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_CHECK_00000", "0")
        [GLOBAL].blnTunerOplataDViewMsgCHECK_D_SPR_PRED = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_CHECK_D_SPR_PRED", "0")
        [GLOBAL].blnTunerOplataDViewMsgCHECK_D_ACCEPT = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_CHECK_D_ACCEPT", "0")
        [GLOBAL].blnTunerOplataDViewMsgCHECK_402 = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_CHECK_402", "7")

        ' The DOUBLE_CHECK group all default to "0", unlike most of the message settings above.
        [GLOBAL].blnTunerOplataDDoublePS = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_DOUBLE_CHECK_PS", "0")
        [GLOBAL].blnTunerOplataDDoubleDIRECTION = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_DOUBLE_CHECK_DIRECTION", "0")
        [GLOBAL].blnTunerOplataDDoubleKODOP = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_DOUBLE_CHECK_KODOP", "0")
        [GLOBAL].blnTunerOplataDDoubleVALP = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_DOUBLE_CHECK_VALP", "0")
        [GLOBAL].blnTunerOplataDDoubleSUMP = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_DOUBLE_CHECK_SUMP", "0")
        [GLOBAL].blnTunerOplataDDoubleVALK = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_DOUBLE_CHECK_VALK", "0")
        [GLOBAL].blnTunerOplataDDoubleSUMK = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_DOUBLE_CHECK_SUMK", "0")
        [GLOBAL].blnTunerOplataDDoubleD_REFER = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_DOUBLE_CHECK_D_REFER", "0")
        [GLOBAL].blnTunerOplataDDoubleVID_USLUG = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_DOUBLE_CHECK_VID_USLUG", "0")

        [GLOBAL].blnTunerOplataDAutoFillRekvDogovor = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_REKV_DOGOVOR", "7")

        [GLOBAL].blnTunerOplataDViewMsgKONTR_SROK = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_KONTR_SROK", "7")
        [GLOBAL].blnTunerOplataDViewMsgIN_PART_BANK = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_IN_PART_BANK", "7")

        [GLOBAL].blnTunerOplataDViewMsgCHECK_SUM_LIMIT = BCCAS.Current.Inifile.Read("TUNER_OPLATAD_MSG_CHECK_SUM_LIMIT", "7")

    End Sub
    Private Sub FrmOplataD_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The marker text reaches the caption through sHeaderTextForCopyOplata. The message
        ' appears after the form is displayed, so it shows over the copied record.
        If Me.Text.IndexOf("после копирования") > -1 Then
            BCCAS.Message.Information("Платёж с реквизитами дублируемого платежа добавлен в базу данных.",
                                        "При необходимости скорректируйте сведения и сохраните изменения.", "Дублирование платежа")
        End If
    End Sub

End Class

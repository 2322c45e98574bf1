' Loads a confirming-document entry into this form in one of three modes: a new certificate
' (Insert with spr_id 0), a document added to an existing certificate (Insert with spr_id above
' 0), or an existing document (Edit). The Load handler first fills the lookup combos and the
' contract term data, then branches on the mode. Last, it sets the title and button states from
' the user's access rights and PrReadOnly. In Edit mode Read_SPR_CONFIRM fills every control from
' one stored-procedure row and may set PrReadOnly, so it must run before that final step.
' Fill_TabUpolnom is shared by the add-to-certificate and Edit paths.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Imports BCCAS.Data
Imports BCCAS.ExtensionMethods
Imports BCCAS.Security
Imports BCCAS.Security.Sql

Imports ClosedXML.Excel

Partial Public Class FrmSPR_CONFIRMD_138I
    Inherits System.Windows.Forms.Form

#Region "Переменные формы"

    Dim DS_TYPES_CONFIRM_DOC As New DataSet
    ''' <summary>
    ''' Set to True only by Read_SPR_CONFIRM when PR_CLOSE is non-empty. Load reads it to choose the
    ''' view-only title and to disable cmdAdd.
    ''' </summary>
    Dim PrReadOnly As Boolean = False
    Dim RCFortbDATE_KONTR_SROK As Boolean = True
    Dim RCFortD_PRED_STAT As Boolean = True
    Dim DS_UpolnomBID As New DataSet
    Dim DS_UpolnomRID As New DataSet

    Public PD_ID_GTD_ID As Long = 0
    Public sFrom As String = ""
    Public pGTD_ID As String = ""
    Public pLAST_D_LOAD_GTD As String = ""
    ''' <summary>
    ''' Holds the GTD_ID read in Edit mode. An empty value disables btnShowGTD.
    ''' </summary>
    Dim SPR_CONFIRM_GTD_ID As String = ""
    Dim DS_VIOLATIONS As New DataSet
    ''' <summary>
    ''' Trimmed N_KOR value as it was loaded in Edit mode.
    ''' </summary>
    Dim prevN_KOR As String = ""
    Dim DS_CONFIRM_DOC As New DataSet
#End Region 'Переменные формы

#Region "Элементы формы"
#End Region 'Элементы формы

#Region "Функции формы"

    ''' <summary>
    ''' Stores the mode and keys for the Load handler. spr_id 0 with Insert means a new certificate,
    ''' and pd_id selects the row that Read_SPR_CONFIRM reads in Edit mode.
    ''' </summary>
    Public Sub New(ByVal action As Action, ByVal resident_id As Integer, ByVal ps_id As Integer, Optional spr_id As Integer = 0, Optional pd_id As Integer = 0)

        InitializeComponent()

        _userOperation = action
        _resident_id = resident_id
        _ps_id = ps_id
        _spr_id = spr_id
        _pd_id = pd_id
    End Sub

    Private Sub FrmSPR_CONFIRMD_138I_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        TabSPR_CONFIRM.SelectedTab = TabOSNOV
        ' The hidden tab page is disposed at load so it never appears in the tab control.
        TabNotVisible.Dispose()

        FrmPDD.ReadPrivateIniForTunerSPR_CONFIRMD()

        cmbVALP.Items.Clear()
        cmbNameVALP.Items.Clear()
        ' The selection is cleared only when the reader returns 0. Any other result leaves the
        ' combos as the reader filled them.
        If VALWRead_For_2(cmbVALP, cmbNameVALP) = 0 Then
            cmbVALP.SelectedIndex = -1
            cmbNameVALP.SelectedIndex = -1
        End If

        cmbVALK.Items.Clear()
        cmbNameVALK.Items.Clear()
        ' When the reader returns 0, the first contract currency is preselected.
        If PSVALWRead(_resident_id, _ps_id, cmbVALK, cmbNameVALK) = 0 Then
            cmbVALK.SelectedIndex = 0
        End If

        If _ps_id > 0 Then
            LN_PS.Text = Read_PS_by_ID(_resident_id, _ps_id)
            LN_PS.Refresh()
            If _ps_id > 0 Then
                Read_N_PS_DR_and_D_CLOSE_DR_by_PS_ID(_resident_id, _ps_id, sD_PS, tbPR_N_RAZDEL_VBK.Text, tbLAST_D_LOAD_GTD.Text)
            End If
        End If
        gb168T.Enabled = False
        tbD_PRED_STAT.Enabled = False
        cmbKONTR_SROK.Items.Clear()
        ' Three fixed codes. The combo stays disabled, and in Edit mode Read_SPR_CONFIRM sets its
        ' Text from KONTR_SROK.
        cmbKONTR_SROK.Items.Add("0000")
        cmbKONTR_SROK.Items.Add("НДАН")
        cmbKONTR_SROK.Items.Add("СВТР")
        cmbKONTR_SROK.Enabled = False
        Fill_KONTR_SROK()
        cmbPRIZ_POST.Items.Clear()
        ' Each item begins with its code digit. Read_SPR_CONFIRM selects by prefix with
        ' FindString, so a stored PRIZ_POST of "2" picks the second item.
        cmbPRIZ_POST.Items.Add("1 – исполнение резидентом обязательств по контракту в счет ранее полученного аванса от нерезидента")
        cmbPRIZ_POST.Items.Add("2 - предоставление резидентом коммерческого кредита нерезиденту в виде отсрочки оплаты")
        cmbPRIZ_POST.Items.Add("3 - исполнение нерезидентом обязательств по контракту в счет ранее полученного аванса от резидента")
        cmbPRIZ_POST.Items.Add("4 - предоставление нерезидентом коммерческого кредита резиденту в виде отсрочки оплаты")
        cmbPRIZ_POST.SelectedIndex = -1
        cmbKODS.Items.Clear()
        cmbName_KODS.Items.Clear()
        If CountryRead(cmbName_KODS, cmbKODS) = 0 Then
            cmbKODS.SelectedIndex = -1
            cmbName_KODS.SelectedIndex = -1
        End If
        FillTabPodpisi()
        ' New certificate. Without a resident the handler exits here, which skips the title and
        ' button setup at the end.
        If _userOperation = Action.Insert And _spr_id = 0 Then
            TabUpolnom.Enabled = True
            If _resident_id <= 0 Then
                MsgError("Выберите Клиента Банка.", Me.Text)
                Exit Sub
            End If
            tbNumberSpravki.Enabled = True
            tbD_PRED.Text = Format(gBaseDate, "dd.MM.yyyy")
            tbD_PRED_BANK.Text = Format(gBaseDate, "dd.MM.yyyy")
            FillCmbKODD()

            ' A result of 0 or less leaves the number blank for the user to type.
            Dim intNextSPR_ID As Integer = ReadNextSPR_ID(_resident_id, _ps_id)
            If intNextSPR_ID > 0 Then
                tbNumberSpravki.Text = intNextSPR_ID.ToString
            Else
                tbNumberSpravki.Text = ""
            End If

            tbNPP.Text = "1"
            tbN_KOR.Enabled = False
            cmbPRIZ_POST.Enabled = False
            tbD_OZHID.Enabled = False
            cmbKODS.Enabled = False
            cmbName_KODS.Enabled = False
            tbD_IZM_FOR_KOR.Enabled = False

        End If
        ' A document added to an existing certificate. The certificate-level fields are locked and
        ' copied from the stored header.
        If _userOperation = Action.Insert And _spr_id > 0 Then
            TabUpolnom.Enabled = False
            tbNumberSpravki.Enabled = False
            tbD_PRED.Enabled = False
            tbD_PRED_BANK.Enabled = False
            tbD_ACCEPT.Enabled = False
            chkKOR.Enabled = False
            tbN_KOR.Enabled = False
            tbNumberSpravki.Text = _spr_id.ToString
            ' A Nothing result aborts Load before the title and buttons are set. A returned table
            ' is assumed to hold at least one row.
            Dim row As DataTable = ReadSprConfirmHeader(_resident_id, _ps_id, _spr_id)
            If row Is Nothing Then
                BCCAS.Message.Error("Информация справки о ПД не найдена в базе данных.", "")
                Exit Sub
            End If
            tbD_PRED.Text = If(IsDBNull(row.Rows(0).Item("D_PRED")), "", Format(row.Rows(0).Item("D_PRED"), "dd.MM.yyyy"))
            FillCmbKODD()
            tbD_PRED_BANK.Text = If(IsDBNull(row.Rows(0).Item("D_PRED_BANK")), "", Format(row.Rows(0).Item("D_PRED_BANK"), "dd.MM.yyyy"))
            tbD_ACCEPT.Text = If(IsDBNull(row.Rows(0).Item("D_ACCEPT")), "", Format(row.Rows(0).Item("D_ACCEPT"), "dd.MM.yyyy"))
            ' Any non-null KOR value checks the box, whatever the value is.
            chkKOR.Checked = If(IsDBNull(row.Rows(0).Item("KOR")), False, True)
            tbN_KOR.Text = row.Rows(0).Item("N_KOR").ToString
            tbD_IZM_FOR_KOR.Enabled = chkKOR.Checked
            Fill_TabUpolnom(row.Rows(0))
            tbNPP.Text = DEF_SPR_CONFIRM_NPP_BY_SPR_ID(_resident_id, _ps_id, _spr_id).ToString()
            tbSPR_GUID.Text = row.Rows(0).Item("SPR_GUID").ToString
            tbNPP.Focus()
            cmbPRIZ_POST.Enabled = False
            tbD_OZHID.Enabled = False
            cmbKODS.Enabled = False
            cmbName_KODS.Enabled = False
        End If
        If _userOperation = Action.Edit Then
            ' Runs before the title and cmdAdd logic below because it may set PrReadOnly.
            Read_SPR_CONFIRM()
            btnSelect.Visible = False
            tbNumberSpravki.Enabled = False
            TabUpolnom.Enabled = True
            chkKOR.Enabled = False

        End If
        ' For example, Edit with Upd access and PR_CLOSE empty gives the editing title. If
        ' PR_CLOSE is filled, the view title gets the closed-for-editing suffix.
        Me.Text = If(_userOperation = Action.Insert, If(_spr_id = 0, "Добавление справки о подтверждающих документах по форме Инструкции № 138-И",
                                                        "Добавление подтверждающего документа в СПД по форме Инструкции № 138-И"),
                                                                        If(Not PrReadOnly AndAlso IsAccess(MDIForm.SPD, User.Access.Upd), "Редактирование подтверждающего документа СПД по форме Инструкции № 138-И", "Просмотр подтверждающего документа СПД по форме Инструкции № 138-И" + If(PrReadOnly, " (информация закрыта для редактирования)", "")))
        cmdAdd.Text = If(_userOperation = Action.Insert,
                         "Добавить", "Сохранить")
        ' Uses Or, so both sides are evaluated. Edit with Upd access but PrReadOnly True yields
        ' False.
        cmdAdd.Enabled = (_userOperation = Action.Insert AndAlso IsAccess(MDIForm.SPD, User.Access.Ins)) Or
                          (_userOperation = Action.Edit AndAlso IsAccess(MDIForm.SPD, User.Access.Upd) AndAlso Not PrReadOnly)
        ' tbD_AUTHORISE is filled only by Read_SPR_CONFIRM, so Insert modes always show the
        ' authorise caption.
        BtnAutor.Text = If(tbD_AUTHORISE.Text.Length > 0, "Отменить авторизацию", "Авторизовать")
        ' Besides Upd access, authorisation needs a load date, which is also only read in Edit
        ' mode.
        BtnAutor.Enabled = (_userOperation = Action.Edit AndAlso IsAccess(MDIForm.SPD, User.Access.Upd) AndAlso tbD_LOAD.Text.Length > 0)

        btnTuner.Enabled = IsAccess(MDIForm.SPD, User.Access.Ins) Or IsAccess(MDIForm.SPD, User.Access.Upd)
        SetLabelsBold(Me)
        tbD_DOC.Focus()
        ' Called last so it sees every field that the branches above filled.
        Enabled_gb168T()
    End Sub

    Private Sub Fill_TabUpolnom(ByVal row As DataRow)
        ' And binds tighter than Or, so this reads as (Insert And spr_id > 0) Or Edit. A
        ' new-certificate insert leaves these fields blank.
        If _userOperation = Action.Insert And _spr_id > 0 Or _userOperation = Action.Edit Then
            cmbFIOUpolnomB.Text = row("FIO_BANK").ToString
            tbDOLUpolnomB.Text = row("DOL_BANK").ToString
            cmbFIOUpolnomR1.Text = row("FIO_RES_1").ToString
            tbDOLUpolnomR1.Text = row("DOL_RES_1").ToString
            cmbFIOUpolnomR2.Text = row("FIO_RES_2").ToString
            tbDOLUpolnomR2.Text = row("DOL_RES_2").ToString
        End If
    End Sub

    Private Sub Fill_KONTR_SROK()
        Dim ds As New DataSet
        Try
            ' The parameterized query runs on the shared gConString connection. The Finally block
            ' closes that connection whether the fill succeeds or fails.
            Dim da As New SqlDataAdapter("EXECUTE PS_SELECT_BY_ID_KONTR_SROK  @BANK_ID     = @BANK_ID" &
                                         ", @RESIDENT_ID = @RESIDENT_ID" &
                                         ", @PS_ID       = @PS_ID", gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            da.SelectCommand.Parameters.AddWithValue("@PS_ID", _ps_id)
            da.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            da.Fill(ds)
            ' With no row, an error is shown and both term text boxes keep their previous
            ' contents.
            If ds.Tables(0).Rows.Count <= 0 Then
                MsgError("Отсутствует информация о Контракте или Паспорт Сделки не найден." & vbCrLf & "Обновите список Паспортов сделок (контракты).", Me.Text)
                Exit Sub
            End If
            ' DBNull becomes an empty string. KONTR_SROK is trimmed, but F1_R62_SROK is not.
            If IsDBNull(ds.Tables(0).Rows(0)("F1_R62_SROK")) Then
                tbKONTR_SROK_PS.Text = ""
            Else
                tbKONTR_SROK_PS.Text = ds.Tables(0).Rows(0)("F1_R62_SROK").ToString
            End If
            If IsDBNull(ds.Tables(0).Rows(0)("KONTR_SROK")) Then
                tbKONTR_SROK_DOGOVOR.Text = ""
            Else
                tbKONTR_SROK_DOGOVOR.Text = ds.Tables(0).Rows(0)("KONTR_SROK").ToString.Trim
            End If
        Catch ex As Exception
            ' The message includes the full exception text, stack trace included.
            MsgError("Ошибка чтения информации из таблицы PS." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub Read_SPR_CONFIRM()
        ' Reads one confirming document by bank, resident and _pd_id.
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_PD_BY_ID", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PD_ID", _pd_id)
        End With
        Dim res As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)
        ' On failure the controls keep their Load defaults and PrReadOnly stays False, so the form
        ' still opens.
        If res.Status <> ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка чтения информации подтверждающего документа.", res.Error, Me.Text)
            Exit Sub
        End If
        ' Only the first returned row is used.
        Dim row As DataRow = res.DT.Rows(0)
        tbNumberSpravki.Text = _spr_id.ToString
        tbD_PRED.Text = If(IsDBNull(row("D_PRED")), "", Format(row("D_PRED"), "dd.MM.yyyy"))
        tbD_PRED_BANK.Text = If(IsDBNull(row("D_PRED_BANK")), "", Format(row("D_PRED_BANK"), "dd.MM.yyyy"))
        tbD_DOC.Text = If(IsDBNull(row("D_DOC")), "", Format(row("D_DOC"), "dd.MM.yyyy"))
        ' Fills the KODD combo before the FindString lookup below; otherwise that lookup would
        ' search an empty list.
        FillCmbKODD()
        tbNPP.Text = row("NPP").ToString
        ' NPP must be numeric here; CInt fails on DBNull.
        NPP_Saved = CInt(row("NPP"))
        tbLAST_D_LOAD_GTD.Text = If(IsDBNull(row("LAST_D_LOAD_GTD")), "", Format(row("LAST_D_LOAD_GTD"), "dd.MM.yyyy"))
        ' KODD is matched by prefix, whereas VALP and VALK use exact matches. A value that is not
        ' found gives -1, which clears the selection.
        cmbKODD.SelectedIndex = cmbKODD.FindString(row("KODD").ToString)
        tbN_GTD.Text = row("N_GTD").ToString
        cmbVALP.SelectedIndex = cmbVALP.FindStringExact(row("VALP").ToString)
        tbSUMP.Text = row("SUMP").ToString
        tbSUMP_OZHID.Text = row("SUMP_OZHID").ToString
        tbSUMK.Text = row("SUMK").ToString
        tbSUMK_OZHID.Text = row("SUMK_OZHID").ToString
        ' Flag columns follow one rule throughout: any non-null value checks the box, and DBNull
        ' clears it.
        chkPR_NOT_CALC.Checked = Not IsDBNull(row("PR_NOT_CALC"))
        cmbVALK.SelectedIndex = cmbVALK.FindStringExact(row("VALK").ToString)
        tbPrim.Text = row("PRIM").ToString
        tbSPR_ID_SELNEZO.Text = row("SPR_ID_SELNEZO").ToString
        tbNPP_SELNEZO.Text = row("NPP_SELNEZO").ToString
        tbUNI_ID.Text = row("UNI_ID").ToString
        cmbKONTR_SROK.Text = row("KONTR_SROK").ToString
        tbD_IZM_FOR_KOR.Text = If(IsDBNull(row("D_IZM_FOR_KOR")), "", Format(row("D_IZM_FOR_KOR"), "dd.MM.yyyy"))
        tbD_ACCEPT.Text = If(IsDBNull(row("D_ACCEPT")), "", Format(row("D_ACCEPT"), "dd.MM.yyyy"))
        chkKOR.Checked = Not IsDBNull(row("KOR"))
        tbN_KOR.Text = row("N_KOR").ToString
        ' The correction number and change date are editable only for a correction, which is
        ' marked by a non-null KOR.
        tbN_KOR.Enabled = chkKOR.Checked
        prevN_KOR = tbN_KOR.Text.Trim
        tbD_IZM_FOR_KOR.Enabled = chkKOR.Checked
        tbD_OZHID.Text = If(IsDBNull(row("D_OZHID")), "", Format(row("D_OZHID"), "dd.MM.yyyy"))
        ' A null KODS clears the country selection instead of searching for an empty string.
        cmbKODS.SelectedIndex = If(IsDBNull(row("KODS")), -1, cmbKODS.FindStringExact(row("KODS").ToString))
        cmbPRIZ_POST.SelectedIndex = If(IsDBNull(row("PRIZ_POST")), -1, cmbPRIZ_POST.FindString(row("PRIZ_POST").ToString))
        chkPR_NOT_SALDO.Checked = Not IsDBNull(row("PR_NOT_SALDO"))
        tbPR_N_RAZDEL_VBK.Text = row("PR_N_RAZDEL_VBK").ToString
        chkKOR_GTD.Checked = Not IsDBNull(row("KOR_GTD"))
        tbN_KOR_GTD.Text = row("N_KOR_GTD").ToString
        tbPRIM_VBK_GR12.Text = row("PRIM_VBK_GR12").ToString
        tbD_LOAD.Text = If(IsDBNull(row("D_LOAD")), "", Format(row("D_LOAD"), "dd.MM.yyyy HH:mm"))
        tbD_AUTHORISE.Text = If(IsDBNull(row("D_AUTHORISE")), "", Format(row("D_AUTHORISE"), "dd.MM.yyyy HH:mm"))
        tbSPR_GUID.Text = row("SPR_GUID").ToString
        tbU_ISB_ID.Text = row("U_ISB_ID").ToString
        chkPR_911.Checked = Not IsDBNull(row("PR_911"))
        chkPR_134.Checked = Not IsDBNull(row("PR_134"))
        ' SetDTFieldsReadOnly(False) is called only when PRIM_VBK_GR12 has non-blank text.
        ' Otherwise those fields keep their designer state.
        If tbPRIM_VBK_GR12.Text.Trim.Length > 0 Then
            SetDTFieldsReadOnly(False)
        End If
        SPR_CONFIRM_GTD_ID = row("GTD_ID").ToString
        btnShowGTD.Enabled = SPR_CONFIRM_GTD_ID.Length > 0
        tbD_VVOZ_TOV.Text = If(IsDBNull(row("D_VVOZ_TOV")), "", Format(row("D_VVOZ_TOV"), "dd.MM.yyyy"))
        tbD_PRED_TAX.Text = If(IsDBNull(row("D_PRED_TAX")), "", Format(row("D_PRED_TAX"), "dd.MM.yyyy"))
        tbD_TAX.Text = If(IsDBNull(row("D_TAX")), "", Format(row("D_TAX"), "dd.MM.yyyy"))
        tbD_PRED_STAT.Text = If(IsDBNull(row("D_PRED_STAT")), "", Format(row("D_PRED_STAT"), "dd.MM.yyyy"))
        chkPR_PDT.Checked = Not IsDBNull(row("PR_PDT"))
        chkPR_PERERAB.Checked = Not IsDBNull(row("PR_PERERAB"))
        ' PrReadOnly is only ever raised here, never reset, so one closed document locks the form
        ' for this session.
        If row("PR_CLOSE").ToString.Length > 0 Then
            PrReadOnly = True
        End If
        tbPRIM_VBK.Text = row("PRIM_VBK").ToString
        tbVEKSEL.Text = row("VEKSEL").ToString
        ' Known codes are expanded to descriptions. Other values, for example "2", are shown as
        ' they are stored.
        Select Case row("PR_DU").ToString
            Case "0"
                tbPR_DU.Text = "0 - без особенностей"
            Case "1"
                tbPR_DU.Text = "1 - помещение товаров под таможенную процедуру свободной таможенной зоны или закрытие процедуры свободной таможенной зоны"
            Case Else
                tbPR_DU.Text = row("PR_DU").ToString
        End Select
        ' Matching is on the exact two-character text, so a stored "1" falls to Case Else and is
        ' shown as "1".
        Select Case row("PR1_DU").ToString
            Case "00"
                tbPR1_DU.Text = "00 – без завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
            Case "01"
                tbPR1_DU.Text = "01 – завышение стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
            Case Else
                tbPR1_DU.Text = row("PR1_DU").ToString
        End Select
        ' Runs after tbPRIM_VBK has been filled from the row.
        MakePrimVBK()
        tbSPR_GUID.Text = row("SPR_GUID").ToString
        ' In Edit mode the guard inside Fill_TabUpolnom always passes, so the authorised-person
        ' fields come from this same row.
        Fill_TabUpolnom(row)
    End Sub

#End Region 'Функции формы

End Class

' Adds or edits one currency operation of a bank client's currency-operation certificate (СВО),
' either in a new certificate or in an existing one. The constructor stores the mode, client,
' certificate and operation ids, and the Load handler uses them. Load first fills every lookup
' combo and only then copies stored values into them, because selection is done by searching the
' loaded items. It then branches three ways: a new certificate, a new operation in an existing
' certificate (header read by ReadSVOHeader), or editing (Read_SPR_VAL_OPR_FromDB). Editing sets
' PrReadOnly, and the title and save-button logic at the end of Load reads it, so the read must
' come first.
Imports BCCAS

Partial Public Class FrmSPR_VAL_OPRD_181I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The dataset for this form's certificate list.
    ''' </summary>
    Dim DS_SPR As New DataSet
    ''' <summary>
    ''' Rows for the operation-code combo, filled together with cmbKODOP by Read_VIDOP_DS; it is
    ''' cleared before each reload so its rows stay in step with the combo items.
    ''' </summary>
    Dim DS_KODOP As New DataSet
    ''' <summary>
    ''' Set only in Read_SPR_VAL_OPR_FromDB from PR_CLOSE, so it stays False in both Add modes.
    ''' </summary>
    Private PrReadOnly As Boolean = False
    Private DS_UpolnomBID As New DataSet
    Private DS_UpolnomRID As New DataSet
    ''' <summary>
    ''' Trimmed correction number as it was loaded in edit mode.
    ''' </summary>
    Private prevN_KOR As String = ""
    Private DS_VIOLATIONS As New DataSet

    ''' <summary>
    ''' spr_id = 0 in Add mode means a new certificate and a positive value means adding to that
    ''' certificate; vo_id is read only on the edit path. A non-positive resident_id only shows a
    ''' warning, and the form is still built.
    ''' </summary>
    Public Sub New(operation As Action, resident_id As Integer, Optional spr_id As Integer = 0, Optional vo_id As Integer = 0)

        ' Этот вызов является обязательным для конструктора.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent()

        _userOperation = operation
        _resident_id = resident_id
        _spr_id = spr_id
        _vo_id = vo_id

        ' Добавьте любой код инициализации после вызова InitializeComponent().
        If _resident_id <= 0 Then
            Message.Information("Выберите Клиента Банка.", Me.Text)
        End If
    End Sub

    Private Sub FrmSPR_VAL_OPRD_138I_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TabSPR_VAL_OPR.SelectedTab = TabOSNOV
        ' Disposing the tab removes it from the tab control, so it never appears.
        TabNotVisible.Dispose()

        Read_Schet2(_resident_id, cmbNumSchet, btnFindSchet, False)

        ' 20.09.2019
        cmbKODS_IN_BANK.Items.Clear()
        cmbNameCountry_IN_BANK.Items.Clear()
        ' When the read returns 0, both linked country combos are left with no selection.
        If CountryRead(cmbNameCountry_IN_BANK, cmbKODS_IN_BANK) = 0 Then

            cmbKODS_IN_BANK.SelectedIndex = -1
            cmbNameCountry_IN_BANK.SelectedIndex = -1
        End If
        cmbPRIZ_REASON_KOR.Items.Clear()
        ' The blank item takes index 0 so that indices 1–4 equal the stored reason codes;
        ' Read_SPR_VAL_OPR_FromDB assigns PRIZ_REASON_KOR straight to SelectedIndex, so this item
        ' order must not change.
        cmbPRIZ_REASON_KOR.Items.Add("")
        cmbPRIZ_REASON_KOR.Items.Add("изменился код ВО")            ' 1
        cmbPRIZ_REASON_KOR.Items.Add("изменился ожидаемый срок")    ' 2
        cmbPRIZ_REASON_KOR.Items.Add("изменился код ВО и ожидаемый срок")    ' 3
        cmbPRIZ_REASON_KOR.Items.Add("изменился иной реквизит")     ' 4
        cmbPRIZ_REASON_KOR.SelectedIndex = -1
        cmbPRIZ_REASON_KOR.Enabled = False
        ' 20.09.2019

        cmbDIRECTION.Items.Clear()
        If Read_DIRECTION(cmbDIRECTION, "01.10.2022", "", True) = 0 Then
            cmbDIRECTION.SelectedIndex = -1
        End If

        Dim mDAT_SPR As String = ""

        ' The code list depends on a date: D_PRED if it is filled, otherwise D_SPR, passed through
        ' VK.DefProvDate. The existing-certificate and edit paths reload the list once the real
        ' dates are known.
        mDAT_SPR = VK.DefProvDate(2, IIf(tbD_PRED.Text.Trim.Length > 0, tbD_PRED.Text.Trim, tbD_SPR.Text.Trim))
        cmbKODOP.Items.Clear()
        Me.DS_KODOP.Clear()
        If Read_VIDOP_DS(cmbKODOP, DS_KODOP, mDAT_SPR) = 0 Then
            cmbKODOP.SelectedIndex = -1
        End If
        btnTuningKODOP.Enabled = False

        cmbVALP.Items.Clear()
        cmbNameVALP.Items.Clear()
        If VALWRead_For_2(cmbVALP, cmbNameVALP) = 0 Then
            cmbVALP.SelectedIndex = -1
            cmbNameVALP.SelectedIndex = -1
        End If

        cmbVALK.Items.Clear()
        cmbNameVALK.Items.Clear()
        If VALWRead_For_2(cmbVALK, cmbNameVALK) = 0 Then
            cmbVALK.SelectedIndex = -1
            cmbNameVALK.SelectedIndex = -1
        End If

        cmbPS.Items.Clear()
        DS_PS.Clear()
        ' Combo indices are used as row indices of DS_PS.Tables(0) when matching PS_ID below, so
        ' the combo items must follow the row order.
        If VK.Read_PS(cmbPS, DS_PS, _resident_id) = 0 Then
            cmbPS.SelectedIndex = -1
        End If

        ' Account and country controls start disabled; each mode turns them back on only if it
        ' needs them.
        cmbNumSchet.Enabled = False
        btnAddSCHET.Enabled = False
        btnFindSchet.Enabled = False

        BtnClrSchet.Enabled = False

        cmbKODS_IN_BANK.Enabled = False
        cmbNameCountry_IN_BANK.Enabled = False

        FillTabPodpisi()

        ' New certificate: header fields stay editable, and the number, NPP and dates get default
        ' values.
        If _userOperation = Action.Add And _spr_id = 0 Then
            ' Добавить новый Спраку о вал операциях
            TabUpolnom.Enabled = True

            tbN_KOR.Enabled = False
            tbD_IZM_FOR_KOR.Enabled = False
            tbD_OZHID.Enabled = False
            tbD_AVANS.Enabled = False

            cmbPRIZ_REASON_KOR.Enabled = False

            cmbNumSchet.Enabled = True
            btnAddSCHET.Enabled = True
            btnFindSchet.Enabled = True

            BtnClrSchet.Enabled = True

            cmbKODS_IN_BANK.Enabled = True
            cmbNameCountry_IN_BANK.Enabled = True

            ' Exiting here also skips the title, the button states and SetEnabled_D_AVANS at the
            ' end of Load.
            If _resident_id <= 0 Then
                MsgError("Выберите Клиента Банка.", Me.Text)
                Exit Sub
            End If

            tbNumberSpravki.Enabled = True

            ' 2019-10-02
            Try
                ' A positive result is proposed as the number; 0, a negative value or an exception
                ' leaves the box empty for manual entry.
                Dim next_n_spr As Integer = VK.NextFreeNSPR(_resident_id)
                If next_n_spr > 0 Then
                    tbNumberSpravki.Text = next_n_spr.ToString.Trim
                Else
                    tbNumberSpravki.Text = ""
                End If
            Catch ex As Exception
                tbNumberSpravki.Text = ""
            End Try

            ' The first operation of a new certificate is numbered 1.
            tbNPP.Text = "1"

            ' The PS from the main window's current context is preselected only when it belongs to
            ' this client; if no row matches, the combo stays at -1.
            If MDI.CurrentID.RESIDENT_ID = _resident_id And MDI.CurrentID.PS_ID <> 0 Then
                For i = 0 To DS_PS.Tables(0).Rows.Count - 1
                    If MDI.CurrentID.PS_ID = CInt(DS_PS.Tables(0).Rows(i)("PS_ID")) Then
                        cmbPS.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If

            ' Defaults are set only when the box is empty, so existing text is kept.
            If tbD_PRED.Text.Trim.Length = 0 Then
                tbD_PRED.Text = Format(gBaseDate, "dd.MM.yyyy")
            End If
            If tbD_PRED_BANK.Text.Trim.Length = 0 Then
                tbD_PRED_BANK.Text = Format(gBaseDate, "dd.MM.yyyy")
            End If

        End If

        ' Adding to an existing certificate: header fields are locked and filled from the stored
        ' header.
        If _userOperation = Action.Add And _spr_id > 0 Then
            ' Добавить ВО к существующей Справке о вал операциях

            TabUpolnom.Enabled = False

            tbD_OZHID.Enabled = False
            tbD_AVANS.Enabled = False

            tbNumberSpravki.Enabled = False
            tbD_PRED.Enabled = False
            tbD_PRED_BANK.Enabled = False
            tbD_ACCEPT.Enabled = False
            chkKOR.Enabled = False
            tbN_KOR.Enabled = False
            cmbNumSchet.Enabled = False
            cmbKODS_IN_BANK.Enabled = False
            cmbNameCountry_IN_BANK.Enabled = False

            tbNumberSpravki.Visible = True
            cmbNumberSpravki.Visible = False
            tbNumberSpravki.Text = _spr_id.ToString

            ' Nothing means the read failed or found no row, and the message has already been
            ' shown; Load stops, so the title and buttons keep their designer state.
            Dim svoRow As DataRow = ReadSVOHeader()
            If svoRow Is Nothing Then
                Exit Sub
            End If
            tbD_PRED.Text = If(Not Convert.IsDBNull(svoRow("D_PRED")), Format(svoRow("D_PRED"), "dd.MM.yyyy"), "")
            tbD_PRED_BANK.Text = If(Not Convert.IsDBNull(svoRow("D_PRED_BANK")), Format(svoRow("D_PRED_BANK"), "dd.MM.yyyy"), "")
            tbD_ACCEPT.Text = If(Not Convert.IsDBNull(svoRow("D_ACCEPT")), Format(svoRow("D_ACCEPT"), "dd.MM.yyyy"), "")
            cmbKODOP.Items.Clear()
            Me.DS_KODOP.Clear()
            ' Reloaded with the header's D_PRED so that the codes offered match the certificate's
            ' date.
            If Read_VIDOP_DS(cmbKODOP, DS_KODOP, VK.DefProvDate(2, IIf(tbD_PRED.Text.Trim.Length > 0, tbD_PRED.Text.Trim, tbD_SPR.Text.Trim))) = 0 Then
                cmbKODOP.SelectedIndex = -1
            End If

            If Convert.IsDBNull(svoRow("SCHET_ID")) Then
                cmbNumSchet.SelectedValue = -1
            Else
                ' DirectCast needs SCHET_ID to arrive as Integer; any other boxed type throws
                ' InvalidCastException.
                cmbNumSchet.SelectedValue = DirectCast(svoRow("SCHET_ID"), Integer)
            End If
            cmbKODS_IN_BANK.SelectedIndex = If(Not Convert.IsDBNull(svoRow("KODS_IN_BANK")), cmbKODS_IN_BANK.FindStringExact(svoRow("KODS_IN_BANK").ToString), -1)
            ' KOR acts as a flag by presence alone: any non-null value, even 0, checks the box.
            chkKOR.Checked = If(Not Convert.IsDBNull(svoRow("KOR")), True, False)
            tbN_KOR.Text = svoRow("N_KOR").ToString
            tbD_IZM_FOR_KOR.Enabled = chkKOR.Checked
            cmbPRIZ_REASON_KOR.Enabled = chkKOR.Checked

            ' 18.01.2023
            tbSPR_GUID.Text = svoRow("SPR_GUID").ToString

            Try
                ' A failed lookup leaves NPP empty so the user can type it.
                tbNPP.Text = CStr(VK.NextFreeNPP(_spr_id, _resident_id))
            Catch ex As Exception
                tbNPP.Text = ""
            End Try
            tbNPP.Focus()

            If MDI.CurrentID.RESIDENT_ID = _resident_id And MDI.CurrentID.PS_ID <> 0 Then
                For i = 0 To DS_PS.Tables(0).Rows.Count - 1
                    If MDI.CurrentID.PS_ID = CInt(DS_PS.Tables(0).Rows(i)("PS_ID")) Then
                        cmbPS.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If

            ' The same filler is used in edit mode; here TabUpolnom is disabled, so the values are
            ' shown but cannot be changed.
            Fill_TabUpolnom(svoRow)
        End If

        If _userOperation = Action.Edit Then
            ' Обновить информацию о СВО и валютной операции

            cmbNumSchet.Enabled = True
            btnAddSCHET.Enabled = True
            btnFindSchet.Enabled = True
            BtnClrSchet.Enabled = True

            cmbKODS_IN_BANK.Enabled = True
            cmbNameCountry_IN_BANK.Enabled = True
            ' Runs after the account controls are enabled and before the number and correction
            ' flag are locked, so loaded values land in the controls that are active.
            Read_SPR_VAL_OPR_FromDB()

            tbNumberSpravki.Enabled = False
            chkKOR.Enabled = False

            TabUpolnom.Enabled = True
        End If

        If _userOperation = Action.Add Then
            ' Добавить новый Справку о вал операциях
            If _spr_id = 0 Then
                Me.Text = "Добавление СВО по форме АСВКБ"
            Else
                Me.Text = "Добавление валютной операции в СВО по форме АСВКБ"
            End If
        Else
            ' The edit title needs an open record and Edit rights; otherwise the view title is
            ' shown, with a suffix when the record is closed.
            If Not PrReadOnly AndAlso MDI.IsAccess(MDI.MDIForm.SVO, BCCAS.Security.User.Access.Edit) Then
                Me.Text = "Редактирование валютной операции в СВО по форме АСВКБ"
            Else
                Me.Text = "Просмотр валютной операции в СВО по форме АСВКБ" & If(PrReadOnly, " (информация закрыта для редактирования)", "")
            End If
        End If

        cmdAdd.Text = If(_userOperation = Action.Add, "Добавить", "Сохранить")
        ' Add needs the Create right; Edit needs the Edit right and a record that is not closed.
        ' Each side short-circuits, but Or evaluates both.
        cmdAdd.Enabled = (_userOperation = Action.Add AndAlso MDI.IsAccess(MDI.MDIForm.SVO, BCCAS.Security.User.Access.Create)) _
            Or (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.SVO, BCCAS.Security.User.Access.Edit) AndAlso Not PrReadOnly)
        ' The caption follows whether an authorisation time is shown. The button is active only in
        ' edit mode with Edit rights and only after a load time has been filled by the read.
        BtnAutor.Text = If(tbD_AUTHORISE.Text.Length > 0, "Отменить авторизацию", "Авторизовать")
        BtnAutor.Enabled = _userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.SVO, BCCAS.Security.User.Access.Edit) AndAlso tbD_LOAD.Text.Length > 0

        Common.SetLabelsBold(Me)

        SetEnabled_D_AVANS()
    End Sub

    ''' <summary>
    ''' Runs the header procedure with bank, client and certificate id and returns the first row. On
    ''' a failed status or no rows it shows a message and returns Nothing, which callers must check.
    ''' </summary>
    Private Function ReadSVOHeader() As DataRow
        Dim cmd As System.Data.SqlClient.SqlCommand
        Dim res As BCCAS.Security.ExecuteQueryInfo

        cmd = Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_BY_ID", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@SPR_ID", _spr_id)
        End With

        res = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If res.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            Message.Error("Ошибка чтения информации о справке о валютных операциях.", res.Error, Me.Text)
            Return Nothing
        End If

        If res.DT.Rows.Count = 0 Then
            Message.Error("Информация о справке о валютных операциях не найдена в базе данных.", res.Error, Me.Text)
            Return Nothing
        End If

        Return res.DT.Rows(0)
    End Function

    ''' <summary>
    ''' Loads one operation by _vo_id, fills the controls and replaces _spr_id with the certificate
    ''' that owns the operation.
    ''' </summary>
    Private Sub Read_SPR_VAL_OPR_FromDB()

        Dim cmd As System.Data.SqlClient.SqlCommand
        Dim res As BCCAS.Security.ExecuteQueryInfo
        Dim row As DataRow
        Dim i As Integer

        cmd = Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_NPP", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@VO_ID", _vo_id)
        End With

        res = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If res.Status <> 0 Then
            Message.Error("Ошибка чтения информации о валютной операции.", res.Error, Me.Text)
            Exit Sub
        End If

        If res.DT.Rows.Count = 0 Then
            Message.Error("Информация о валютной операции не найдена в базе данных.", res.Error, Me.Text)
            Exit Sub
        End If

        row = res.DT.Rows(0)

        ' From here on _spr_id comes from the database rather than the constructor.
        _spr_id = row("SPR_ID")
        tbNumberSpravki.Text = _spr_id.ToString

        tbNPP.Text = row("NPP").ToString
        tbD_PRED.Text = If(Not Convert.IsDBNull(row("D_PRED")), Format(row("D_PRED"), "dd.MM.yyyy"), "")
        tbD_ACCEPT.Text = If(Not Convert.IsDBNull(row("D_ACCEPT")), Format(row("D_ACCEPT"), "dd.MM.yyyy"), "")
        chkKOR.Checked = If(Not Convert.IsDBNull(row("KOR")), True, False)
        tbD_IZM_FOR_KOR.Enabled = chkKOR.Checked
        cmbPRIZ_REASON_KOR.Enabled = chkKOR.Checked

        tbN_UVED.Text = row("N_UVED").ToString
        If Convert.IsDBNull(row("SCHET_ID")) Then
            cmbNumSchet.SelectedValue = -1
        Else
            cmbNumSchet.SelectedValue = DirectCast(row("SCHET_ID"), Integer)
        End If
        tbD_SPR.Text = If(Not Convert.IsDBNull(row("D_SPR")), Format(row("D_SPR"), "dd.MM.yyyy"), "")
        ' FindString matches on a prefix, so a stored value selects the first item that starts
        ' with it; other combos use exact matching.
        cmbDIRECTION.SelectedIndex = If(Not Convert.IsDBNull(row("DIRECTION")), cmbDIRECTION.FindString(row("DIRECTION").ToString), -1)
        cmbKODOP.Items.Clear()
        Me.DS_KODOP.Clear()
        ' Placed after tbD_PRED and tbD_SPR are set, so the code list is built for this record's
        ' dates before KODOP is selected.
        If Read_VIDOP_DS(cmbKODOP, DS_KODOP, VK.DefProvDate(2, IIf(tbD_PRED.Text.Trim.Length > 0, tbD_PRED.Text.Trim, tbD_SPR.Text.Trim))) = 0 Then
            cmbKODOP.SelectedIndex = -1
        End If
        ' A null code clears both index and text; an unknown code gives -1 from FindStringExact,
        ' so nothing is selected.
        If Convert.IsDBNull(row("KODOP")) Then
            cmbKODOP.SelectedIndex = -1
            cmbKODOP.Text = ""
        Else
            cmbKODOP.SelectedIndex = cmbKODOP.FindStringExact(row("KODOP").ToString)
        End If
        If Convert.IsDBNull(row("VALP")) Then
            cmbVALP.SelectedIndex = -1
            cmbVALP.Text = ""
        Else
            cmbVALP.SelectedIndex = cmbVALP.FindStringExact(row("VALP").ToString)
        End If
        tbSUMP.Text = row("SUMP").ToString
        If Convert.IsDBNull(row("PS_ID")) Then
            cmbPS.SelectedIndex = -1
        Else
            ' Same linear PS_ID search as in Load; no match leaves the earlier selection in place.
            For i = 0 To DS_PS.Tables(0).Rows.Count - 1
                If CInt(row("PS_ID")) = CInt(DS_PS.Tables(0).Rows(i)("PS_ID")) Then
                    cmbPS.SelectedIndex = i
                    Exit For
                End If
            Next
        End If
        cmbVALK.SelectedIndex = If(Not Convert.IsDBNull(row("VALK")), cmbVALK.FindStringExact(row("VALK").ToString), -1)
        tbSUMK.Text = row("SUMK").ToString
        tbPrim.Text = row("PRIM").ToString
        tbD_PRED_BANK.Text = If(Not Convert.IsDBNull(row("D_PRED_BANK")), Format(row("D_PRED_BANK"), "dd.MM.yyyy"), "")
        tbSPR_ID_SELNEZO.Text = row("SPR_ID_SELNEZO").ToString
        tbNPP_SELNEZO.Text = row("NPP_SELNEZO").ToString
        ' Load and authorisation times keep hours and minutes; after this method returns, Load
        ' reads these boxes to set the authorise button's caption and enabled state.
        tbD_LOAD.Text = If(Not Convert.IsDBNull(row("D_LOAD")), Format(row("D_LOAD"), "dd.MM.yyyy HH:mm"), "")
        tbD_AUTHORISE.Text = If(Not Convert.IsDBNull(row("D_AUTHORISE")), Format(row("D_AUTHORISE"), "dd.MM.yyyy HH:mm"), "")
        tbSPR_GUID.Text = row("SPR_GUID").ToString
        tbU_ISB_ID.Text = row("U_ISB_ID").ToString

        ' 20.09.2019
        cmbKODS_IN_BANK.SelectedIndex = If(Not Convert.IsDBNull(row("KODS_IN_BANK")), cmbKODS_IN_BANK.FindStringExact(row("KODS_IN_BANK").ToString), -1)

        tbD_UVED.Text = If(Not Convert.IsDBNull(row("D_UVED")), Format(row("D_UVED"), "dd.MM.yyyy"), "")
        tbD_SPR_DR_BANK.Text = If(Not Convert.IsDBNull(row("D_SPR_DR_BANK")), Format(row("D_SPR_DR_BANK"), "dd.MM.yyyy"), "")
        tbN_KOR.Text = row("N_KOR").ToString
        tbN_KOR.Enabled = chkKOR.Checked
        prevN_KOR = tbN_KOR.Text.Trim
        tbD_IZM_FOR_KOR.Text = If(Not Convert.IsDBNull(row("D_IZM_FOR_KOR")), Format(row("D_IZM_FOR_KOR"), "dd.MM.yyyy"), "")
        ' The stored code becomes the index directly; for example 3 selects "изменился код ВО и
        ' ожидаемый срок", and null selects the blank item 0.
        cmbPRIZ_REASON_KOR.SelectedIndex = If(Not Convert.IsDBNull(row("PRIZ_REASON_KOR")), row("PRIZ_REASON_KOR"), 0)

        tbN_DOG.Text = row("N_DOG").ToString
        tbD_DOG.Text = If(Not Convert.IsDBNull(row("D_DOG")), Format(row("D_DOG"), "dd.MM.yyyy"), "")

        tbD_OZHID.Text = If(Not Convert.IsDBNull(row("D_OZHID")), Format(row("D_OZHID"), "dd.MM.yyyy"), "")
        tbD_AVANS.Text = If(Not Convert.IsDBNull(row("D_AVANS")), Format(row("D_AVANS"), "dd.MM.yyyy"), "")
        chkPRIZ_BCARD.Checked = If(Not Convert.IsDBNull(row("PRIZ_BCARD")), True, False)

        ' Any non-null PR_CLOSE marks the record closed; Load then switches to the view title and
        ' disables saving.
        PrReadOnly = If(Not Convert.IsDBNull(row("PR_CLOSE")), True, False)
        ' Prefix match like DIRECTION; null selects item 0 of the designer-defined list.
        cmbPR_PRED_DOC.SelectedIndex = If(Not Convert.IsDBNull(row("PR_PRED_DOC")), cmbPR_PRED_DOC.FindString(row("PR_PRED_DOC").ToString), 0)

        ' Реквизиты Уполномоченных
        Fill_TabUpolnom(row)
    End Sub


End Class

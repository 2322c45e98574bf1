' Loads and prepares the dialog for adding or editing a confirming document of a certificate under
' form 258-P, and runs the server-side violation check on the values entered. The constructor
' stores the operation and the resident, deal passport, certificate and document ids. The Load
' handler then fills the lookup combos and contract term data, and branches on the operation: a
' new certificate gets its next number and sequence 1, a document added to an existing certificate
' copies that certificate's header, and an edit reads the stored document. Read_SPR_CONFIRM sets
' PrReadOnly, which must be known before Load computes the caption and button states at its end.
' CheckSPR_CONFIRMViolations sends the current field values to a stored procedure, maps its four
' return codes onto shared violation flags and shows the violation list if any is raised;
' DbTextValue and DbDateValue turn blank text into database nulls for its parameters.
Imports System.Data.SqlClient
Imports System.Globalization
Imports BCCAS
Imports BCCAS.Current
Imports BCCAS.Security

Partial Public Class FrmSPR_CONFIRMD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the document-type rows read alongside cmbTYPES_CONFIRM; because the combo starts with
    ''' a blank entry, combo index i maps to row i-1, which CheckSPR_CONFIRMViolations relies on.
    ''' </summary>
    Private DS_TYPES_CONFIRM_DOC As New DataSet
    ''' <summary>
    ''' Set to True by Read_SPR_CONFIRM when the stored record has a PR_CLOSE value; it switches the
    ''' caption to view mode and keeps cmdAdd disabled for edits.
    ''' </summary>
    Private PrReadOnly As Boolean = False
    Private RCFortbDATE_KONTR_SROK As Boolean = True
    Private DS_UpolnomBID As New DataSet
    Private DS_UpolnomRID As New DataSet
    Private DS_CONFIRM_DOC As New DataSet

    ''' <summary>
    ''' With Action.Insert, spr_id 0 means a new certificate and a positive spr_id adds a document
    ''' to that certificate; pd_id is read only in Edit mode, to locate the document.
    ''' </summary>
    Public Sub New(action As Action, resident_id As Integer, ps_id As Integer, Optional spr_id As Integer = 0, Optional pd_id As Integer = 0)

        ' Этот вызов является обязательным для конструктора.
        InitializeComponent()

        ' Добавьте все операции инициализации после вызова InitializeComponent().
        _userOperation = action
        Me._resident_id = resident_id
        Me._ps_id = ps_id
        Me._spr_id = spr_id
        Me._pd_id = pd_id
    End Sub

    Private Sub FrmSPR_CONFIRMD_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        TabSPR_CONFIRM.SelectedTab = TabOSNOV
        TabNotVisible.Dispose()
        FrmPDD.ReadPrivateIniForTunerSPR_CONFIRMD()

        'Читаем справочники
        cmbVALP.Items.Clear()
        cmbNameVALP.Items.Clear()
        ' When the reader returns 0, both payment currency combos are left with no selection.
        If VALWRead_For_2(cmbVALP, cmbNameVALP) = 0 Then
            cmbVALP.SelectedIndex = -1
            cmbNameVALP.SelectedIndex = -1
        End If

        cmbVALK.Items.Clear()
        cmbNameVALK.Items.Clear()
        ' For the deal passport's currency list, a return of 0 selects the first entry.
        If PSVALWRead(_resident_id, _ps_id, cmbVALK, cmbNameVALK) = 0 Then
            cmbVALK.SelectedIndex = 0
        End If

        cmbTYPE.Items.Clear()
        cmbTYPE.Items.Add("1 - Экспорт")
        cmbTYPE.Items.Add("2 - Импорт")
        cmbTYPE.Items.Add("3 - Услуги резидента")
        cmbTYPE.Items.Add("4 - Услуги нерезидента")
        cmbTYPE.SelectedIndex = -1
        If _ps_id = 0 Then
            cmbTYPE.SelectedIndex = -1
            cmbTYPE.Enabled = False
        Else
            LN_PS.Text = Read_PS_by_ID(_resident_id, _ps_id)
            LN_PS.Refresh()
            ' Mid is 1-based, so the 20th character of the trimmed passport number decides: only a
            ' 9 there enables the contract-type choice; otherwise it is cleared and locked.
            If Mid(Trim(LN_PS.Text), 20, 1) = "9" Then
                cmbTYPE.Enabled = True
            Else
                cmbTYPE.SelectedIndex = -1
                cmbTYPE.Enabled = False
            End If

            ' In this Else branch ps_id is non-zero, so only a negative ps_id skips reading the
            ' contract number and close date.
            If _ps_id > 0 Then
                'читаем номер и дату контракта
                Read_N_PS_DR_and_D_CLOSE_DR_by_PS_ID(_resident_id, _ps_id, sD_PS, tbN_PS_DR.Text, tbD_CLOSE_DR.Text)
            End If
        End If

        cmbTYPES_CONFIRM.Items.Clear()
        ' The blank first item shifts every document type down one position, so selected index i
        ' refers to DS_TYPES_CONFIRM_DOC row i-1, and index 0 means no type.
        cmbTYPES_CONFIRM.Items.Add("")
        Read_TYPES_CONFIRM_DOC(cmbTYPES_CONFIRM, DS_TYPES_CONFIRM_DOC)
        ' If the reader left the combo disabled, nothing is selected; otherwise the blank entry is
        ' selected.
        If cmbTYPES_CONFIRM.Enabled = False Then
            cmbTYPES_CONFIRM.SelectedIndex = -1
        Else
            cmbTYPES_CONFIRM.SelectedIndex = 0
        End If

        cmbKONTR_SROK.Items.Clear()
        cmbKONTR_SROK.Items.Add("0000")
        cmbKONTR_SROK.Items.Add("НДАН")
        cmbKONTR_SROK.Items.Add("СВТР")

        ' The contract-term code list is fixed and locked; Read_SPR_CONFIRM sets its text directly
        ' from the record.
        cmbKONTR_SROK.Enabled = False
        Fill_KONTR_SROK()

        FillTabPodpisi()

        If _userOperation = Action.Insert AndAlso _spr_id = 0 Then
            TabUpolnom.Enabled = True

            ' Returning here leaves the caption, buttons and authorisation state unset, because
            ' Load computes them only at its end.
            If _resident_id <= 0 Then
                MsgError("Выберите Клиента Банка.", Me.Text)
                Return
            Else
                tbNumberSpravki.Enabled = True

                ' Both sides pass through Common.FormatDateForEqual so they are compared in the
                ' same form; only before the cutoff are both submission dates prefilled with
                ' Common.gBaseDate.
                If Common.FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) < Common.FormatDateForEqual("01.10.2012") Then
                    tbD_PRED.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
                    tbD_PRED_BANK.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
                End If

                FillCmbKODD()

                ' A non-positive next number leaves the certificate number blank for the user to
                ' type.
                Dim spr_id As Integer = ReadNextSPR_ID(_resident_id, _ps_id)
                If spr_id > 0 Then
                    tbNumberSpravki.Text = spr_id.ToString
                Else
                    tbNumberSpravki.Text = ""
                End If

                ' The first document of a new certificate gets sequence number 1.
                tbNPP.Text = "1"
            End If
        End If

        ' When adding to an existing certificate, its number, submission dates and signers come
        ' from the stored header, and those controls are locked.
        If _userOperation = Action.Insert AndAlso _spr_id > 0 Then
            TabUpolnom.Enabled = False
            tbNumberSpravki.Enabled = False
            tbD_PRED.Enabled = False
            tbD_PRED_BANK.Enabled = False

            'читаем номер справки, ее основные реквизиты и данные Паспорта сделки
            tbNumberSpravki.Text = _spr_id.ToString

            Dim dt As DataTable = ReadSprConfirmHeader(_resident_id, _ps_id, _spr_id)
            ' Only Nothing is checked; the reads below take the first row of the table.
            If dt Is Nothing Then
                Message.Error("Информация справки о ПД не найдена в базе данных.", "")
                Return
            End If

            tbD_PRED.Text = If(Not IsDBNull(dt.Rows(0)("D_PRED")), Format(dt.Rows(0)("D_PRED"), "dd.MM.yyyy"), "")
            ' FillCmbKODD runs after tbD_PRED is filled, both here and in Read_SPR_CONFIRM; keep
            ' that order when moving these lines.
            FillCmbKODD()
            tbD_PRED_BANK.Text = If(Not IsDBNull(dt.Rows(0)("D_PRED_BANK")), Format(dt.Rows(0)("D_PRED_BANK"), "dd.MM.yyyy"), "")

            Fill_TabUpolnom(dt.Rows(0))

            ' The next sequence number within the certificate comes from the database, not from
            ' anything counted on the form.
            tbNPP.Text = DEF_SPR_CONFIRM_NPP_BY_SPR_ID(_resident_id, _ps_id, _spr_id).ToString
            tbNPP.Focus()
        End If

        If _userOperation = Action.Edit Then
            ' This must run before the caption and cmdAdd lines, because it is what sets
            ' PrReadOnly and fills tbD_LOAD and tbD_AUTHORISE.
            Read_SPR_CONFIRM()
            tbNumberSpravki.Enabled = False
            TabUpolnom.Enabled = True
        End If

        ' Edit mode falls back to the view caption when the record is closed or the user lacks
        ' Edit access on the SPD form; the closed-record suffix is added only when PrReadOnly is
        ' set.
        Me.Text = If(_userOperation = Action.Insert,
            If(_spr_id = 0, "Добавление справки о подтверждающих документах по форме 258-П", "Добавление подтверждающего документа в СПД по форме 258-П"),
            If(PrReadOnly OrElse Not (IsAccess(MDI.MDIForm.SPD, User.Access.Edit)),
               "Просмотр подтверждающего документа СПД по форме 258-П" & If(PrReadOnly, " (информация закрыта для редактирования)", ""),
               "Редактирование подтверждающего документа СПД по форме 258-П"))

        cmdAdd.Text = If(_userOperation = Action.Insert, "Добавить", "Сохранить")
        ' Insert needs Add access; Edit needs Edit access and an open record. Or evaluates both
        ' sides, which costs only an extra access check.
        cmdAdd.Enabled = ((_userOperation = Action.Insert) AndAlso (IsAccess(MDI.MDIForm.SPD, User.Access.Add))) Or (_userOperation = Action.Edit AndAlso IsAccess(MDI.MDIForm.SPD, User.Access.Edit) AndAlso Not PrReadOnly)

        ' A filled authorisation time turns the button into a cancel action; it is enabled only
        ' when editing a record with a load time, which Read_SPR_CONFIRM fills.
        BtnAutor.Text = If(tbD_AUTHORISE.Text.Length > 0, "Отменить авторизацию", "Авторизовать")
        BtnAutor.Enabled = (_userOperation = Action.Edit) AndAlso IsAccess(MDI.MDIForm.SPD, User.Access.Edit) AndAlso tbD_LOAD.Text.Length > 0

        btnTuner.Enabled = IsAccess(MDI.MDIForm.SPD, User.Access.Add) Or IsAccess(MDI.MDIForm.SPD, User.Access.Edit)

        SetLabelsBold(Me)

        tbD_DOC.Focus()
    End Sub

    Private Sub Fill_TabUpolnom(row As DataRow)

        ' And binds tighter than Or, so this reads (Insert with an existing certificate) Or Edit,
        ' and a brand-new certificate keeps the fields empty. Rows from both the header query and
        ' the document query must carry the six FIO_ and DOL_ columns.
        If _userOperation = Action.Insert And _spr_id > 0 Or _userOperation = Action.Edit Then
            cmbFIOUpolnomB.Text = row("FIO_BANK").ToString()
            tbDOLUpolnomB.Text = row("DOL_BANK").ToString()
            cmbFIOUpolnomR1.Text = row("FIO_RES_1").ToString()
            tbDOLUpolnomR1.Text = row("DOL_RES_1").ToString()
            cmbFIOUpolnomR2.Text = row("FIO_RES_2").ToString()
            tbDOLUpolnomR2.Text = row("DOL_RES_2").ToString()
        End If
    End Sub

    Private Sub Fill_KONTR_SROK()

        Dim DS_PS As New DataSet
        Try
            Dim SelectCommand As String
            ' The ids are Integers, so they are concatenated into the command text as plain
            ' digits.
            SelectCommand = "EXECUTE PS_SELECT_BY_ID_KONTR_SROK " &
                            " @BANK_ID     = " + Bank.ID.ToString + "" &
                            ", @RESIDENT_ID = " + _resident_id.ToString &
                            ", @PS_ID       = " + _ps_id.ToString
            Dim da As New SqlClient.SqlDataAdapter(SelectCommand, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_PS)

            ' With no row, the term boxes keep whatever they held; Exit Sub still runs the Finally
            ' block.
            If DS_PS.Tables(0).Rows.Count <= 0 Then
                MsgError("Отсутствует информация о Контракте или Паспорт Сделки не найден." + ControlChars.CrLf + "Обновите список Паспортов сделок (контракты).", Me.Text)
                Exit Sub
            End If

            If IsDBNull(DS_PS.Tables(0).Rows(0)("F1_R62_SROK")) Then
                tbKONTR_SROK_PS.Text = ""
            Else
                tbKONTR_SROK_PS.Text = DS_PS.Tables(0).Rows(0)("F1_R62_SROK").ToString()
            End If

            If IsDBNull(DS_PS.Tables(0).Rows(0)("KONTR_SROK")) Then
                tbKONTR_SROK_DOGOVOR.Text = ""
            Else
                ' Only the contract term is trimmed; the passport term is shown as stored.
                tbKONTR_SROK_DOGOVOR.Text = DS_PS.Tables(0).Rows(0)("KONTR_SROK").ToString.Trim()
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы PS." + ControlChars.CrLf + ex.ToString, Me.Text)
            Exit Sub
        Finally
            ' This runs on success, on the empty-result exit and after an error.
            gConString.Close()
        End Try
    End Sub

    Private Sub Read_SPR_CONFIRM()

        ' The document is located only by bank, resident and _pd_id; the certificate number shown
        ' below is the one passed to the constructor.
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_PD_BY_ID", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PD_ID", _pd_id)

        End With

        Dim q As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        ' On failure the form keeps its defaults and PrReadOnly stays False.
        If q.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка чтения информации подтверждающего документа.", q.Error, Me.Text)
            Return
        End If
        Dim row As DataRow = q.DT.Rows(0)

        tbNumberSpravki.Text = _spr_id.ToString
        tbNPP.Text = row("NPP").ToString()
        tbD_PRED.Text = If(Not IsDBNull(row("D_PRED")), Format(row("D_PRED"), "dd.MM.yyyy"), "")
        FillCmbKODD()
        ' FindString matches by prefix, so a stored code selects the first item that starts with
        ' it; the currencies below need an exact match of the whole item text.
        cmbKODD.SelectedIndex = cmbKODD.FindString(row("KODD").ToString())
        tbD_DOC.Text = If(Not IsDBNull(row("D_DOC")), Format(row("D_DOC"), "dd.MM.yyyy"), "")
        tbN_GTD.Text = row("N_GTD").ToString()
        cmbVALP.SelectedIndex = cmbVALP.FindStringExact(row("VALP").ToString())
        tbSUMP.Text = row("SUMP").ToString()
        tbSUMK.Text = row("SUMK").ToString()
        tbKKURS.Text = row("KKURS").ToString()
        ' Any non-null value in KOR or PR_NOT_CALC checks the box; null leaves it clear.
        chkKOR.Checked = Not IsDBNull(row("KOR"))
        chkPR_NOT_CALC.Checked = Not IsDBNull(row("PR_NOT_CALC"))
        cmbVALK.SelectedIndex = cmbVALK.FindStringExact(row("VALK").ToString())
        cmbTYPE.SelectedIndex = If(Not IsDBNull(row("TYPE")), cmbTYPE.FindStringExact(row("TYPE").ToString()), -1)
        tbPrim.Text = row("PRIM").ToString()
        ' A direction is shown only for document codes 01, 02, 04 and 14, and only when one is
        ' stored; any other code clears the selection even if the record holds a direction.
        If (cmbKODD.Text.Trim() = "01" Or cmbKODD.Text.Trim() = "02" Or cmbKODD.Text.Trim() = "04" Or cmbKODD.Text.Trim() = "14") AndAlso Not IsDBNull(row("DIRECTION")) Then
            cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindString(row("DIRECTION").ToString())
        Else
            cmbDIRECTION.SelectedIndex = -1
        End If

        tbD_PRED_BANK.Text = If(Not IsDBNull(row("D_PRED_BANK")), Format(row("D_PRED_BANK"), "dd.MM.yyyy"), "")
        tbSPR_ID_SELNEZO.Text = row("SPR_ID_SELNEZO").ToString()
        tbNPP_SELNEZO.Text = row("NPP_SELNEZO").ToString()
        ' The load and authorisation stamps keep the time; a non-empty tbD_LOAD later enables
        ' BtnAutor.
        tbD_LOAD.Text = If(Not IsDBNull(row("D_LOAD")), Format(row("D_LOAD"), "dd.MM.yyyy HH:mm"), "")
        tbD_AUTHORISE.Text = If(Not IsDBNull(row("D_AUTHORISE")), Format(row("D_AUTHORISE"), "dd.MM.yyyy HH:mm"), "")

        tbUNI_ID.Text = row("UNI_ID").ToString()
        ' This is a prefix match against the items read with DS_TYPES_CONFIRM_DOC; a null type
        ' leaves nothing selected.
        cmbTYPES_CONFIRM.SelectedIndex = If(Not IsDBNull(row("TYPE_DR_PS")), cmbTYPES_CONFIRM.FindString(row("TYPE_DR_PS").ToString()), -1)

        cmbKONTR_SROK.Text = row("KONTR_SROK").ToString()

        ' Any non-empty PR_CLOSE locks the record, and nothing here sets the flag back to False.
        If row("PR_CLOSE").ToString().Length > 0 Then
            PrReadOnly = True
        End If

        Fill_TabUpolnom(row)

    End Sub

    ''' <summary>
    ''' Returns 0 when no violation flag is raised and the dialog result of FrmListViolations when
    ''' one is. It also returns 0 after an error, because Exit Function leaves the Integer result at
    ''' its default.
    ''' </summary>
    Private Function CheckSPR_CONFIRMViolations(ByVal NPP_ORIGINAL As String) As Integer

        Dim DS_Check_Violations As New DataSet
        Dim DIRECTION As String = ""
        Dim TYPE_DR_PS As String = ""
        Dim TYPE As String = ""
        Dim GridRowChange As Integer = 0

        ' The four shared flags are cleared first, so any return code other than 10, or an error,
        ' leaves them False.
        FLAG_117_3_14 = False
        FLAG_117_3_15 = False
        FLAG_258_2_4 = False
        FLAG_258_2_17 = False

        Try
            If cmbTYPE.Text.Trim.Length = 0 Then
                TYPE = ""
            Else
                ' Only the leading digit is sent; for example, the second item, Импорт, gives 2.
                TYPE = cmbTYPE.Text.Trim.Substring(0, 1)
            End If

            If cmbDIRECTION.Text.Trim.Length = 0 Then
                DIRECTION = ""
            Else
                DIRECTION = cmbDIRECTION.Text.Trim.Substring(0, 1)
            End If

            ' Index 0 is the blank entry, so selected index 3 reads row 2 of DS_TYPES_CONFIRM_DOC;
            ' a disabled combo or the blank entry sends null.
            If cmbTYPES_CONFIRM.Enabled = True And cmbTYPES_CONFIRM.SelectedIndex > 0 Then
                TYPE_DR_PS = DS_TYPES_CONFIRM_DOC.Tables(0).Rows(cmbTYPES_CONFIRM.SelectedIndex - 1)("TYPE_DR_PS").ToString
            End If

            Dim SelectCommand As String
            ' Добавляем процедуру контроля  SPR_CONFIRM_CHECK_VIOLATIONS

            SelectCommand = "EXECUTE SPR_CONFIRM_CHECK_VIOLATIONS "
            ' Numeric values are concatenated into the text, while user-entered values are bound
            ' as parameters; the tab after @BANK_ID is only whitespace to the server.
            SelectCommand += " @BANK_ID" + vbTab + "    = " + Bank.ID.ToString()
            SelectCommand += ",  @RESIDENT_ID   = " + _resident_id.ToString
            SelectCommand += ",  @PS_ID         = " + _ps_id.ToString
            SelectCommand += ", @SPR_ID        = @SPR_ID"
            SelectCommand += ", @NPP_ORIGINAL  = @NPP_ORIGINAL"
            SelectCommand += ", @DECADE        = " + DefCurrentDecade().ToString
            SelectCommand += ", @D_PRED        = @D_PRED"
            SelectCommand += ", @D_PRED_BANK   = @D_PRED_BANK"
            SelectCommand += ", @D_DOC         = @D_DOC"
            SelectCommand += ", @KODD          = @KODD"
            SelectCommand += ", @DIRECTION     = @DIRECTION"
            SelectCommand += " ,  @TYPE_DR_PS    = @TYPE_DR_PS"
            SelectCommand += " ,  @TYPE          = @TYPE"
            SelectCommand += " ,  @KOR           = @KOR"
            ' Each boolean setting becomes 1 or 0 through Convert.ToInt16, with True giving 1.
            SelectCommand += ", @FLAG_117_3_14 = " + System.Convert.ToInt16(bln117_3_14_HANDE).ToString
            SelectCommand += ",  @FLAG_117_3_15 = " + System.Convert.ToInt16(bln117_3_15_HANDE).ToString
            SelectCommand += ",  @FLAG_258_2_4  = " + System.Convert.ToInt16(bln258_2_4_HANDE).ToString

            'Добавили выгрузку в 2015 году доп. отчетность по разделам и пунктам правил 258-П и 919-П
            SelectCommand += ",  @FLAG_258_2_17 = " + System.Convert.ToInt16(bln258_2_17_HANDE).ToString

            ' The RC_ arguments are passed as 0; the results are read from the first row of the
            ' first result set, not from these arguments.
            SelectCommand += ",  @RC_117_3_14   = 0,  @RC_117_3_15   = 0,  @RC_258_2_4    = 0,  @RC_258_2_17   = 0"

            Dim da As New SqlClient.SqlDataAdapter(SelectCommand, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            ' The certificate number is bound as text, exactly as typed after trimming.
            da.SelectCommand.Parameters.AddWithValue("@SPR_ID", tbNumberSpravki.Text.Trim)
            da.SelectCommand.Parameters.AddWithValue("@KODD", cmbKODD.Text.Trim)
            Dim nppValue As String = If(NPP_ORIGINAL, "").Trim
            ' Nothing or blank becomes DBNull through DbTextValue, and so does the word NULL in
            ' any case (for example " null " after trimming); anything else is sent as trimmed
            ' text.
            da.SelectCommand.Parameters.AddWithValue("@NPP_ORIGINAL", If(String.Equals(nppValue, "NULL", StringComparison.OrdinalIgnoreCase), CObj(DBNull.Value), DbTextValue(nppValue)))
            ' An unparseable date throws here and lands in the Catch below, so the check returns
            ' 0.
            da.SelectCommand.Parameters.AddWithValue("@D_PRED", DbDateValue(tbD_PRED.Text.Trim))
            da.SelectCommand.Parameters.AddWithValue("@D_PRED_BANK", DbDateValue(tbD_PRED_BANK.Text.Trim))
            da.SelectCommand.Parameters.AddWithValue("@D_DOC", DbDateValue(tbD_DOC.Text.Trim))
            da.SelectCommand.Parameters.AddWithValue("@DIRECTION", DbTextValue(DIRECTION))
            da.SelectCommand.Parameters.AddWithValue("@TYPE_DR_PS", DbTextValue(TYPE_DR_PS))
            da.SelectCommand.Parameters.AddWithValue("@TYPE", DbTextValue(TYPE))
            ' A checked correction box is sent as an asterisk; an unchecked one is sent as null.
            da.SelectCommand.Parameters.AddWithValue("@KOR", If(chkKOR.Checked = False, CObj(DBNull.Value), CObj("*")))
            da.Fill(DS_Check_Violations)

            ' Each code's text is compared with a number, so "10" equals 10, and a non-numeric
            ' text would throw into the Catch. Null or 0 clears the flag, 10 raises it, and 30
            ' clears it and reports a broken norm list; any other value leaves it False.
            If IsDBNull(DS_Check_Violations.Tables(0).Rows(0)("RC_117_3_14")) Then
                FLAG_117_3_14 = False
            ElseIf DS_Check_Violations.Tables(0).Rows(0)("RC_117_3_14").ToString() = 0 Then
                FLAG_117_3_14 = False
            ElseIf DS_Check_Violations.Tables(0).Rows(0)("RC_117_3_14").ToString() = 10 Then
                FLAG_117_3_14 = True
            ElseIf DS_Check_Violations.Tables(0).Rows(0)("RC_117_3_14").ToString() = 30 Then
                FLAG_117_3_14 = False
                MsgError("Одна или несколько норм нормативных правовых актов," + ControlChars.CrLf + _
                         "выбранных в Настройке выявления нарушений -" + ControlChars.CrLf + _
                         "не найдена(ы) в Перечне норм нормативных правовых актов." + ControlChars.CrLf + _
                         "Информация в Перечне норм нормативных правовых актов нарушена." + ControlChars.CrLf + _
                         "Обратитесь к администраторам системы или разработчикам для " + ControlChars.CrLf + _
                         "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If

            ' Same 0/10/30 mapping as above, for RC_117_3_15.
            If IsDBNull(DS_Check_Violations.Tables(0).Rows(0)("RC_117_3_15")) Then
                FLAG_117_3_15 = False
            ElseIf DS_Check_Violations.Tables(0).Rows(0)("RC_117_3_15").ToString() = 0 Then
                FLAG_117_3_15 = False
            ElseIf DS_Check_Violations.Tables(0).Rows(0)("RC_117_3_15").ToString() = 10 Then
                FLAG_117_3_15 = True
            ElseIf DS_Check_Violations.Tables(0).Rows(0)("RC_117_3_15").ToString() = 30 Then
                FLAG_117_3_15 = False
                MsgError("Одна или несколько норм нормативных правовых актов," + ControlChars.CrLf + _
                         "выбранных в Настройке выявления нарушений -" + ControlChars.CrLf + _
                         "не найдена(ы) в Перечне норм нормативных правовых актов." + ControlChars.CrLf + _
                         "Информация в Перечне норм нормативных правовых актов нарушена." + ControlChars.CrLf + _
                         "Обратитесь к администраторам системы или разработчикам для " + ControlChars.CrLf + _
                         "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If

            ' Same mapping, for RC_258_2_4.
            If IsDBNull(DS_Check_Violations.Tables(0).Rows(0)("RC_258_2_4")) Then
                FLAG_258_2_4 = False
            ElseIf DS_Check_Violations.Tables(0).Rows(0)("RC_258_2_4").ToString() = 0 Then
                FLAG_258_2_4 = False
            ElseIf DS_Check_Violations.Tables(0).Rows(0)("RC_258_2_4").ToString() = 10 Then
                FLAG_258_2_4 = True
            ElseIf DS_Check_Violations.Tables(0).Rows(0)("RC_258_2_4").ToString() = 30 Then
                FLAG_258_2_4 = False
                MsgError("Одна или несколько норм нормативных правовых актов," + ControlChars.CrLf + _
                         "выбранных в Настройке выявления нарушений -" + ControlChars.CrLf + _
                         "не найдена(ы) в Перечне норм нормативных правовых актов." + ControlChars.CrLf + _
                         "Информация в Перечне норм нормативных правовых актов нарушена." + ControlChars.CrLf + _
                         "Обратитесь к администраторам системы или разработчикам для " + ControlChars.CrLf + _
                         "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If

            ' Same mapping, for RC_258_2_17.
            If IsDBNull(DS_Check_Violations.Tables(0).Rows(0)("RC_258_2_17")) Then
                FLAG_258_2_17 = False
            ElseIf DS_Check_Violations.Tables(0).Rows(0)("RC_258_2_17").ToString() = 0 Then
                FLAG_258_2_17 = False
            ElseIf DS_Check_Violations.Tables(0).Rows(0)("RC_258_2_17").ToString() = 10 Then
                FLAG_258_2_17 = True
            ElseIf DS_Check_Violations.Tables(0).Rows(0)("RC_258_2_17").ToString() = 30 Then
                FLAG_258_2_17 = False
                MsgError("Одна или несколько норм нормативных правовых актов," + ControlChars.CrLf + _
                         "выбранных в Настройке выявления нарушений -" + ControlChars.CrLf + _
                         "не найдена(ы) в Перечне норм нормативных правовых актов." + ControlChars.CrLf + _
                         "Информация в Перечне норм нормативных правовых актов нарушена." + ControlChars.CrLf + _
                         "Обратитесь к администраторам системы или разработчикам для " + ControlChars.CrLf + _
                         "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If

            ' One raised flag is enough to show the violation list once; the list form learns its
            ' caller through NameFormFrom, and its DialogResult becomes the return value.
            If FLAG_117_3_14 = True Or FLAG_117_3_15 = True Or FLAG_258_2_4 = True Or FLAG_258_2_17 = True Then
                Using FormListViolations As New FrmListViolations
                    FormListViolations.NameFormFrom = "SPR_CONFIRM"
                    GridRowChange = FormListViolations.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            MsgError("Ошибка при выполнении процедуры SPR_CONFIRM_CHECK_VIOLATIONS." + ControlChars.CrLf + ex.ToString, Me.Text)
            Exit Function
        Finally
            ' The shared connection is closed on every path, including after the error message.
            gConString.Close()
        End Try
        Return GridRowChange
    End Function

    ''' <summary>
    ''' Nothing and empty both map to DBNull, but whitespace-only text is kept, so callers trim
    ''' first.
    ''' </summary>
    Private Shared Function DbTextValue(value As String) As Object
        If String.IsNullOrEmpty(value) Then Return DBNull.Value
        Return value
    End Function

    ''' <summary>
    ''' Blank means null. Otherwise the text must be a two-digit day, two-digit month and four-digit
    ''' year separated by dots, or ParseExact throws FormatException; the invariant culture keeps
    ''' parsing independent of machine settings.
    ''' </summary>
    Private Shared Function DbDateValue(value As String) As Object
        If String.IsNullOrEmpty(value) Then Return DBNull.Value
        Return Date.ParseExact(value, "dd.MM.yyyy", CultureInfo.InvariantCulture)
    End Function

End Class

' Holds the load-and-check logic of a form for adding, editing or viewing one currency operation
' inside a certificate that belongs to a bank client. The constructor stores the mode and ids, and
' the Load handler fills the lookup combos before anything selects items in them. It then branches
' three ways: a new certificate (`_spr_id` is 0), a new operation in an existing certificate
' (header read by `ReadSVOHeader`), or editing (row read by `Read_SPR_VAL_OPR`). The editing read
' sets `PrReadOnly`, `IsLoad` and `IsAuthorise`, which the end of Load uses for the title and
' button states. `CheckSPR_VAL_OPRViolations` sends the form's values to a stored procedure, turns
' its three return codes into flags, and shows a violations dialog when any flag is set.
Imports System.Data.SqlClient
Imports BCCAS.Upolnom
Imports BCCAS.Message
Imports BCCAS.Current
Imports GridDB = BCCAS.DB
Imports BCCAS.Security
Imports BCCAS.Report
Imports BCCAS
Imports BCCAS.Services

Partial Public Class FrmSPR_VAL_OPRD
    Inherits System.Windows.Forms.Form

    Private DS_SPR As New DataSet
    ''' <summary>
    ''' Filled together with `cmbKODOP` during Load and cleared first so a reload does not append
    ''' rows.
    ''' </summary>
    Private DS_KODOP As New DataSet
    Private DS_UpolnomBID As New DataSet
    Private DS_UpolnomRID As New DataSet
    ''' <summary>
    ''' True only after an edit-mode read finds a non-null D_LOAD; it is the last condition for
    ''' enabling `BtnAutor`, so in Add mode that button stays disabled.
    ''' </summary>
    Private IsLoad As Boolean = False
    ''' <summary>
    ''' Set from D_AUTHORISE in edit mode and used only to choose the caption of `BtnAutor`.
    ''' </summary>
    Private IsAuthorise As Boolean = False


    ''' <summary>
    ''' Set when the edited row's PR_CLOSE is non-null; it blocks saving and switches the title to
    ''' the view-only text.
    ''' </summary>
    Private PrReadOnly As Boolean = False





    ''' <summary>
    ''' Both optional ids default to 0. Add with `spr_id` 0 means a new certificate, Add with
    ''' `spr_id` &gt; 0 adds an operation to that certificate, and Edit relies on `vo_id` to find
    ''' the operation row.
    ''' </summary>
    Public Sub New(ByVal action As Action, resident_id As Integer, Optional ByVal spr_id As Integer = 0, Optional ByVal vo_id As Integer = 0)
        InitializeComponent()
        _userOperation = action
        _resident_id = resident_id
        _spr_id = spr_id
        _vo_id = vo_id
        ' Only an informational message, so construction still finishes; the Load handler repeats
        ' the check for the new-certificate path and stops there.
        If _resident_id <= 0 Then
            Message.Information("Выберите Клиента Банка.", Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Order matters here: every combo is filled before the mode branches, because
    ''' `Read_SPR_VAL_OPR` selects items with `FindString`/`FindStringExact`, which return -1 on an
    ''' empty list.
    ''' </summary>
    Private Sub FrmSPR_VAL_OPRD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        VK.Read_Schet2(_resident_id, cmbNumSchet, btnFindSchet, 0)

        'Список "Код вида операции" из БД
        cmbKODOP.Items.Clear()
        DS_KODOP.Clear()
        ' When the call returns 0 the combo is left with no selection.
        If VK.Read_VIDOP_DS(cmbKODOP, DS_KODOP, "30.09.2012") = 0 Then
            cmbKODOP.SelectedIndex = -1
        End If
        ' Always disabled on load, whatever the mode or access rights.
        btnTuningKODOP.Enabled = False

        cmbVALP.Items.Clear()
        cmbNameVALP.Items.Clear()
        If VK.VALWRead_For_2(cmbVALP, cmbNameVALP) = 0 Then
            cmbVALP.SelectedIndex = -1
            cmbNameVALP.SelectedIndex = -1
        End If

        cmbVALK.Items.Clear()
        cmbNameVALK.Items.Clear()
        If VK.VALWRead_For_2(cmbVALK, cmbNameVALK) = 0 Then
            cmbVALK.SelectedIndex = -1
            cmbNameVALK.SelectedIndex = -1
        End If

        cmbPS.Items.Clear()
        ' Cleared together with `cmbPS` so that combo index N matches row N of `DS_PS.Tables(0)`;
        ' `CheckSPR_VAL_OPRViolations` reads the PS_ID by `cmbPS.SelectedIndex` and depends on
        ' that alignment.
        DS_PS.Clear()

        If VK.Read_PS(cmbPS, DS_PS, _resident_id) = 0 Then
            cmbPS.SelectedIndex = -1
        End If
        'Tab "Подписи"
        FillTabPodpisi()

        'Добавление СВО или Добавление валютных операций
        If _userOperation = Action.Add AndAlso _spr_id = 0 Then

            'Необходимо выбрать  Клиента Банка.
            If _resident_id <= 0 Then
                Common.MsgError("Выберите Клиента Банка.", Me.Text)
                ' Returning here also skips the title, button caption and button-enabling code at
                ' the end of Load, leaving the designer defaults.
                Return
            End If

            tbNumberSpravki.Enabled = True

            Try
                Dim NextID As Integer
                ' A non-positive result or an exception leaves the number box empty, so the user
                ' can type the number by hand.
                NextID = VK.NextFreeNSPR(_resident_id)
                If NextID > 0 Then
                    tbNumberSpravki.Text = NextID.ToString.Trim
                Else
                    tbNumberSpravki.Text = ""
                End If
            Catch ex As Exception
                tbNumberSpravki.Text = ""
            End Try

            ' The first operation of a new certificate always gets sequence number 1.
            tbNPP.Text = "1"


            If MDI.CurrentID.RESIDENT_ID = _resident_id And MDI.CurrentID.PS_ID <> 0 Then
                ' If the current context's PS number is not in the list, `FindStringExact` returns
                ' -1 and the selection is simply cleared.
                cmbPS.SelectedIndex = cmbPS.FindStringExact(MDI.CurrentID.PS_N_PS)

            End If

            ' Prefills the date only when the box is empty and the base date falls before a fixed
            ' cutoff; both sides go through `FormatDateForEqual` so they compare as strings in one
            ' format.
            If tbD_PRED.Text.Trim.Length = 0 And Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) < Common.FormatDateForEqual("01.10.2012") Then

                tbD_PRED.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
            End If

            If tbD_PRED_BANK.Text.Trim.Length = 0 And Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) < Common.FormatDateForEqual("01.10.2012") Then
                tbD_PRED_BANK.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
            End If
        End If

        'Добавление по нарушению
        If _userOperation = Action.Add AndAlso _spr_id > 0 Then
            ' The number and both dates come from the existing certificate header, so they are
            ' locked rather than edited per operation.
            tbNumberSpravki.Enabled = False
            tbD_PRED.Enabled = False
            tbD_PRED_BANK.Enabled = False
            tbNumberSpravki.Visible = True
            cmbNumberSpravki.Visible = False
            tbNumberSpravki.Text = _spr_id.ToString

            'Чтение информации о шапке СВО
            Dim row As DataRow = ReadSVOHeader()
            If row Is Nothing Then
                ' `ReadSVOHeader` has already shown the error; returning skips `Fill_TabUpolnom`
                ' and the title and button setup.
                Return
            End If
            tbD_PRED.Text = If(Not Convert.IsDBNull(row("D_PRED")), Format(row("D_PRED"), "dd.MM.yyyy"), "")
            tbD_PRED_BANK.Text = If(Not Convert.IsDBNull(row("D_PRED_BANK")), Format(row("D_PRED_BANK"), "dd.MM.yyyy"), "")

            'Поиск следующего номера проводки в СВО
            Try
                ' The next sequence number within the certificate; an exception leaves it blank
                ' for manual entry.
                tbNPP.Text = VK.NextFreeNPP(_spr_id, _resident_id)
            Catch ex As Exception
                tbNPP.Text = ""
            End Try
            tbNPP.Focus()


            'Поиск ТП
            If MDI.CurrentID.RESIDENT_ID = _resident_id And MDI.CurrentID.PS_ID <> 0 Then
                ' Same preselection of the PS as in the new-certificate branch, applied only when
                ' the context resident matches this form's resident.
                cmbPS.SelectedIndex = cmbPS.FindStringExact(MDI.CurrentID.PS_N_PS)
            End If

            'Заполнение Upolnom-ов или сохранение информации о них
            Fill_TabUpolnom(row)
        End If
        'Редактирование валютной операции по нарушению
        If _userOperation = Action.Edit Then
            ' Must run before the title and button code below, because it sets `PrReadOnly`,
            ' `IsLoad` and `IsAuthorise`, which those lines read.
            Read_SPR_VAL_OPR()
            tbNumberSpravki.Enabled = False
        End If

        'Формирование информационной строки для пользователя
        If _userOperation = Action.Add Then
            If _spr_id = 0 Then
                Me.Text = "Добавление СВО по форме Инструкции № 117-И"
            Else
                Me.Text = "Добавление валютной операции в СВО по форме Инструкции № 117-И"
            End If

        Else
            ' Edit wording needs both the Edit right and an open record; otherwise the view
            ' wording is used, with a closed-record suffix when `PrReadOnly` is set.
            If Not PrReadOnly AndAlso MDI.IsAccess(MDI.MDIForm.SVO, Security.User.Access.Edit) Then
                Me.Text = "Редактирование валютной операции в СВО по форме Инструкции № 117-И"
            Else
                Me.Text = "Просмотр валютной операции в СВО по форме Инструкции № 117-И" + If(PrReadOnly, " (информация закрыта для редактирования)", "")
            End If
        End If

        'Подпись кнопок
        cmdAdd.Text = If(_userOperation = Action.Add, "Добавить", "Сохранить")

        'Availability to save, add  and add violation button.
        cmdAdd.Enabled = ((_userOperation = Action.Add AndAlso MDI.IsAccess(MDI.MDIForm.SVO, Security.User.Access.Add)) Or _
            (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.SVO, Security.User.Access.Edit) AndAlso Not PrReadOnly))
        BtnAutor.Text = If(IsAuthorise, "Отменить авторизацию", "Авторизовать")
        ' Requires Edit mode, the Edit right and a loaded record.
        BtnAutor.Enabled = (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.SVO, Security.User.Access.Edit) AndAlso IsLoad)
        Common.SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Returns the first row of the certificate-header query, or Nothing after showing an error
    ''' when the query fails or returns no rows; callers must test for Nothing.
    ''' </summary>
    Private Function ReadSVOHeader() As DataRow
        Dim Cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_BY_ID", CommandType.StoredProcedure)
        With Cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@SPR_ID", _spr_id)
        End With
        Dim info As ExecuteQueryInfo = Security.Sql.ExecuteQuery(Cmd)
        If info.Status <> ExecuteCommandStatus.NORMAL_EXIT Then
            Message.Error("Ошибка чтения информации о справке о валютных операциях.", info.Error, Me.Text)
            Return Nothing
        End If
        If info.DT.Rows.Count = 0 Then
            Message.Error("Информация о справке о валютных операциях не найдена в базе данных.", info.Error, Me.Text)
            Return Nothing
        End If
        Return info.DT.Rows(0)
    End Function

    ''' <summary>
    ''' Loads the operation identified by `_vo_id` into the controls and overwrites `_spr_id` with
    ''' the row's SPR_ID, so later code works with the operation's own certificate even if the
    ''' constructor got 0.
    ''' </summary>
    Private Sub Read_SPR_VAL_OPR()
        Dim Cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_NPP", CommandType.StoredProcedure)
        With Cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@VO_ID", _vo_id)
        End With
        Dim info As ExecuteQueryInfo = Security.Sql.ExecuteQuery(Cmd)

        If info.Status <> ExecuteCommandStatus.NORMAL_EXIT Then
            Message.Error("Ошибка чтения информации о валютной операции.", info.Error, Me.Text)
            Return
        End If
        If info.DT.Rows.Count = 0 Then
            Message.Error("Информация о валютной операции не найдена в базе данных.", info.Error, Me.Text)
            Return
        End If
        Dim Row As DataRow = info.DT.Rows(0)

        _spr_id = Row("SPR_ID")
        tbNumberSpravki.Text = _spr_id.ToString
        tbNPP.Text = Row("NPP").ToString
        tbD_PRED.Text = If(Not Convert.IsDBNull(Row("D_PRED")), Format(Row("D_PRED"), "dd.MM.yyyy"), "")
        tbN_UVED.Text = Row("N_UVED").ToString


        If Convert.IsDBNull(Row("SCHET_ID")) Then
            cmbNumSchet.SelectedValue = -1
        Else
            ' `DirectCast` does no conversion, so SCHET_ID must come back as an Int32 column or
            ' this throws.
            cmbNumSchet.SelectedValue = DirectCast(Row("SCHET_ID"), Integer)
        End If

        tbD_SPR.Text = If(Not Convert.IsDBNull(Row("D_SPR")), Format(Row("D_SPR"), "dd.MM.yyyy"), "")
        ' Uses prefix matching (`FindString`) rather than exact matching, so the stored DIRECTION
        ' value only has to start the item text.
        cmbDIRECTION.SelectedIndex = If(Not Convert.IsDBNull(Row("DIRECTION")), Me.cmbDIRECTION.FindString(Row("DIRECTION").ToString), -1)

        If Convert.IsDBNull(Row("KODOP")) Then
            cmbKODOP.SelectedIndex = -1
            cmbKODOP.Text = ""
        Else
            cmbKODOP.SelectedIndex = cmbKODOP.FindStringExact(Row("KODOP").ToString)
        End If

        If Convert.IsDBNull(Row("VALP")) Then
            cmbVALP.SelectedIndex = -1
            cmbVALP.Text = ""
        Else
            cmbVALP.SelectedIndex = cmbVALP.FindStringExact(Row("VALP").ToString)
        End If

        tbSUMP.Text = Row("SUMP").ToString

        tbD_ZA.Text = If(Not Convert.IsDBNull(Row("D_ZA")), Format(Row("D_ZA"), "dd.MM.yyyy"), "")


        tbN_ZA.Text = Row("N_ZA").ToString


        If Convert.IsDBNull(Row("N_PS")) Then
            cmbPS.SelectedIndex = -1
        Else
            ' Sets the text rather than the index, unlike the other combos filled from the row.
            cmbPS.Text = Row("N_PS").ToString
        End If

        cmbVALK.SelectedIndex = If(Not Convert.IsDBNull(Row("VALK")), cmbVALK.FindStringExact(Row("VALK").ToString), -1)

        tbSUMK.Text = Row("SUMK").ToString

        tbKKURS.Text = Row("KKURS").ToString
        tbPrim.Text = Row("PRIM").ToString.Trim
        tbD_PRED_BANK.Text = If(Not Convert.IsDBNull(Row("D_PRED_BANK")), Format(Row("D_PRED_BANK"), "dd.MM.yyyy"), "")
        tbSPR_ID_SELNEZO.Text = Row("SPR_ID_SELNEZO").ToString
        tbNPP_SELNEZO.Text = Row("NPP_SELNEZO").ToString
        ' Any non-null D_LOAD counts as loaded; the value itself is not inspected.
        IsLoad = Not Convert.IsDBNull(Row("D_LOAD"))
        IsAuthorise = Not Convert.IsDBNull(Row("D_AUTHORISE"))

        ' A non-null PR_CLOSE of any value makes the record read-only for this form.
        PrReadOnly = Not Convert.IsDBNull(Row("PR_CLOSE"))

        ' The tab is filled from the same row the fields were read from.
        Fill_TabUpolnom(Row)
    End Sub


    ''' <summary>
    ''' Returns the violations dialog's result as an Integer, or 0 when no rule fires or an
    ''' exception is caught. The three FLAG fields are reset first so results from an earlier call
    ''' cannot carry over.
    ''' </summary>
    Private Function CheckSPR_VAL_OPRViolations(ByVal NPP_ORIGINAL As String) As Integer
        Dim DS As New DataSet
        Dim i As Integer = 0

        FLAG_117_1_3 = False
        FLAG_117_3_14 = False
        FLAG_117_3_15 = False

        ' These zeros are placed in the SQL text as the initial values of the procedure's three RC
        ' arguments.
        Const ParamRC_117_1_3_defNull = 0
        Const ParamRC_117_3_14_defNull = 0
        Const ParamRC_117_3_15_defNull = 0

        Try

            Dim PS_ID As String
            If Me.cmbPS.Text.Trim.Length > 0 Then
                ' Text in the combo with no selected item gives index -1; `Rows(-1)` throws, and
                ' the Catch reports it, so the call returns 0.
                PS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex)("PS_ID").ToString
            Else
                ' Inserted directly into the SQL text, so it reaches the procedure as SQL NULL.
                PS_ID = "NULL"
            End If


            Dim SPR_ID_str As String = tbNumberSpravki.Text.Trim

            Dim bln117_1_3_SPR_HANDE As Boolean
            ' The manual flag for the first rule is sent only when both global switches are on.
            If [GLOBAL].bln117_1_3_SPR_HANDE = True And [GLOBAL].bln117_1_3_HANDE = True Then
                bln117_1_3_SPR_HANDE = True
            Else
                bln117_1_3_SPR_HANDE = False
            End If


            ' `cmbDIRECTION` index 0 sends '1'; any other index, including -1 for no selection,
            ' sends '2'.
            Dim cmd As New SqlDataAdapter("EXECUTE SPR_VAL_OPR_CHECK_VIOLATIONS  @BANK_ID	    = " & BCCAS.Current.Bank.ID.ToString & ", " & _
                                                " @RESIDENT_ID   = " & _resident_id.ToString & ", " & _
                                                " @VALP          = @VALP_VALUE, " & _
                                                " @DIRECTION     = '" & IIf(Me.cmbDIRECTION.SelectedIndex = 0, "1", "2").ToString & "', " & _
                                                " @D_PRED        = @D_PRED_VALUE," & _
                                                " @D_PRED_BANK   = @D_PRED_BANK_VALUE," & _
                                                " @D_SPR         = @D_SPR_VALUE," & _
                                                " @PS_ID         = " & PS_ID & ", " & _
                                                " @SPR_ID        = @SPR_ID_VALUE," & _
                                                " @NPP_ORIGINAL  = @NPP_ORIGINAL_VALUE," & _
                                                " @FLAG_117_1_3  = " & Convert.ToInt16(bln117_1_3_SPR_HANDE) & ", " & _
                                                " @FLAG_117_3_14 = " & Convert.ToInt16([GLOBAL].bln117_3_14_HANDE) & ", " & _
                                                " @FLAG_117_3_15 = " & Convert.ToInt16([GLOBAL].bln117_3_15_HANDE) & ", " & _
                                                " @RC_117_1_3    = " & ParamRC_117_1_3_defNull & ", " & _
                                                " @RC_117_3_14   = " & ParamRC_117_3_14_defNull & ", " & _
                                                " @RC_117_3_15   = " & ParamRC_117_3_15_defNull _
                                                , Common.gConString)
            cmd.SelectCommand.Parameters.AddWithValue("@VALP_VALUE", Me.cmbVALP.Text)
            cmd.SelectCommand.Parameters.AddWithValue("@SPR_ID_VALUE", SPR_ID_str.Trim)
            cmd.SelectCommand.Parameters.AddWithValue("@D_PRED_VALUE", DateParamValue(Me.tbD_PRED.Text.Trim))
            cmd.SelectCommand.Parameters.AddWithValue("@D_PRED_BANK_VALUE", DateParamValue(Me.tbD_PRED_BANK.Text.Trim))
            cmd.SelectCommand.Parameters.AddWithValue("@D_SPR_VALUE", DateParamValue(Me.tbD_SPR.Text.Trim))
            ' Nothing, blank or the word NULL in any letter case all become a database null;
            ' otherwise the trimmed text is sent.
            If NPP_ORIGINAL Is Nothing OrElse NPP_ORIGINAL.Trim.Length = 0 OrElse String.Equals(NPP_ORIGINAL.Trim, "NULL", StringComparison.OrdinalIgnoreCase) Then
                cmd.SelectCommand.Parameters.AddWithValue("@NPP_ORIGINAL_VALUE", DBNull.Value)
            Else
                cmd.SelectCommand.Parameters.AddWithValue("@NPP_ORIGINAL_VALUE", NPP_ORIGINAL.Trim)
            End If

            cmd.SelectCommand.CommandTimeout = Common.gCommandTimeout

            ' Only the first row of the first result table is read below, so an empty result
            ' throws and is handled by the Catch.
            cmd.Fill(DS)

            '___________117_1_3
            If Convert.IsDBNull(DS.Tables(0).Rows(0)("RC_117_1_3")) Then
                FLAG_117_1_3 = False
            Else
                If DS.Tables(0).Rows(0)("RC_117_1_3").ToString = 0 Then
                    FLAG_117_1_3 = False
                ElseIf DS.Tables(0).Rows(0)("RC_117_1_3").ToString = 10 Then
                    FLAG_117_1_3 = True

                ElseIf DS.Tables(0).Rows(0)("RC_117_1_3").ToString = 30 Then
                    FLAG_117_1_3 = False
                    Common.MsgError("Одна или несколько норм нормативных правовых актов," & vbNewLine & _
                    "выбранных в Настройке выявления нарушений -" & vbNewLine & _
                    "не найдена(ы) в Перечне норм нормативных правовых актов." & vbNewLine & _
                    "Информация в Перечне норм нормативных правовых актов нарушена." & vbNewLine & _
                    "Обратитесь к администраторам системы или разработчикам для " & vbNewLine & _
                    "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
                End If
            End If

            '___________117_3_14
            If Convert.IsDBNull(DS.Tables(0).Rows(0)("RC_117_3_14")) Then
                FLAG_117_3_14 = False
            Else
                If DS.Tables(0).Rows(0)("RC_117_3_14").ToString = 0 Then
                    FLAG_117_3_14 = False
                ElseIf DS.Tables(0).Rows(0)("RC_117_3_14").ToString = 10 Then
                    FLAG_117_3_14 = True

                ElseIf DS.Tables(0).Rows(0)("RC_117_3_14").ToString = 30 Then
                    FLAG_117_3_14 = False
                    Common.MsgError("Одна или несколько норм нормативных правовых актов," & vbNewLine & _
                    "выбранных в Настройке выявления нарушений -" & vbNewLine & _
                    "не найдена(ы) в Перечне норм нормативных правовых актов." & vbNewLine & _
                    "Информация в Перечне норм нормативных правовых актов нарушена." & vbNewLine & _
                    "Обратитесь к администраторам системы или разработчикам для " & vbNewLine & _
                    "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
                End If
            End If

            '___________117_3_15
            If Convert.IsDBNull(DS.Tables(0).Rows(0)("RC_117_3_15")) Then
                FLAG_117_3_15 = False
            Else
                If DS.Tables(0).Rows(0)("RC_117_3_15").ToString = 0 Then
                    FLAG_117_3_15 = False
                ElseIf DS.Tables(0).Rows(0)("RC_117_3_15").ToString = 10 Then
                    FLAG_117_3_15 = True

                ElseIf DS.Tables(0).Rows(0)("RC_117_3_15").ToString = 30 Then
                    FLAG_117_3_15 = False
                    Common.MsgError("Одна или несколько норм нормативных правовых актов," & vbNewLine & _
                    "выбранных в Настройке выявления нарушений -" & vbNewLine & _
                    "не найдена(ы) в Перечне норм нормативных правовых актов." & vbNewLine & _
                    "Информация в Перечне норм нормативных правовых актов нарушена." & vbNewLine & _
                    "Обратитесь к администраторам системы или разработчикам для " & vbNewLine & _
                    "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
                End If
            End If

            ' A single dialog covers all three rules; its result becomes this function's return
            ' value.
            If FLAG_117_1_3 Or FLAG_117_3_14 Or FLAG_117_3_15 Then
                Dim form As New FrmListViolations()
                form.NameFormFrom = "SPR_VAL_OPR"
                i = form.ShowDialog()
                form.Dispose()

            End If

        Catch ex As Exception
            Common.MsgError("Ошибка при выполнении процедуры SPR_VAL_OPR_CHECK_VIOLATIONS." & vbNewLine & ex.ToString, Me.Text)
        Finally
            ' Runs on success and on error alike.
            Common.gConString.Close()
        End Try

        Return i
    End Function

    ''' <summary>
    ''' Empty or Nothing text becomes a database null. Other text must match day.month.year with
    ''' one- or two-digit day and month and a four-digit year; anything else throws
    ''' `FormatException`, which the violations check reports through its Catch.
    ''' </summary>
    Private Shared Function DateParamValue(ByVal text As String) As Object
        If text Is Nothing OrElse text.Trim.Length = 0 Then
            Return DBNull.Value
        End If
        Return DateTime.ParseExact(text.Trim, "d.M.yyyy", System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class

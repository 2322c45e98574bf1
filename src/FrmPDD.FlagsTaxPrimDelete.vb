' Handles input and deletion for part of the FrmPDD form: it filters and formats typed dates and
' sums, moves focus on Enter, clears dependent fields, and deletes or lists records through stored
' procedures. Most edits to the note inputs (tbPRIM_VBK, tbVEKSEL, the PR_911, PR_134,
' PR_PROC_PLAT and PR_NEVOZVR checkboxes) end in MakePrimVBK, which rebuilds the read-out in
' tbPRIM_VBK_Full from the current control values. Several EnabledChanged handlers clear a control
' when it is disabled, unless EnabledChangedByForm() reports True. The date in tbKONTR_SROK_168T
' is derived from tbD_VVOZ_TOV or tbD_DOC. SPR_CONFIRM_DELETE is shared and uses only its
' arguments and the Current context, not form state.
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.Security.Sql
Imports ELSANOR.VK
Partial Public Class FrmPDD
    Inherits System.Windows.Forms.Form



    Private Sub tbSUMK_OZHID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSUMK_OZHID.TextChanged
        ' Filters each edit as it happens; the fixed layout is applied later, when focus leaves
        ' the box.
        Common.FiltrInputSum(tbSUMK_OZHID)
    End Sub

    Private Sub tbSUMK_OZHID_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSUMK_OZHID.LostFocus
        ' Formats the sum once the user leaves the box; the 16 is passed through unchanged to
        ' Common.FormatInputSum.
        Common.FormatInputSum(tbSUMK_OZHID, 16)
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so events never call it; btnPrimShow_Click_1 holds the same body and
    ''' is the one wired to the button.
    ''' </summary>
    Private Sub btnPrimShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim str As String = ""
        Dim frm As New FrmShow(tbPRIM_VBK_GR12.Text, Me.Name, "")
        str = tbPRIM_VBK_GR12.Text
        frm.ShowDialog()
        tbPRIM_VBK_GR12.Text = str

    End Sub
    ''' <summary>
    ''' A disabled checkbox is unchecked, so a value the user can no longer change is not saved as
    ''' set; this is skipped while EnabledChangedByForm() returns True.
    ''' </summary>
    Private Sub chkPR_NOT_CALC_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_NOT_CALC.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chkPR_NOT_CALC.Enabled = False Then
            chkPR_NOT_CALC.Checked = False
        End If
    End Sub

    Private Sub chkKOR_GTD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkKOR_GTD.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Marking the key handled stops Enter from being processed further once focus has
            ' moved on.
            e.Handled = True
            ' Moves forward through tab-stop controls, searching nested containers and wrapping
            ' past the last control.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbPRIM_VBK_GR12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_VBK_GR12.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then

            ' Enter jumps to another tab: to the certificate number on TabSprInfo when that combo
            ' is enabled, otherwise back to the document date on TabOSNOV.
            If cmbNumberSpravki.Enabled = True Then
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                cmbNumberSpravki.Focus()
            Else
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbD_DOC.Focus()
            End If
        End If
    End Sub

    Private Sub chkPR_NOT_SALDO_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_NOT_SALDO.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chkPR_NOT_SALDO.Enabled = False Then
            chkPR_NOT_SALDO.Checked = False
        End If
    End Sub

    Private Sub chkPR_NOT_SALDO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_NOT_SALDO.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Opens FrmShow with the current note text, then writes back the text saved before the dialog,
    ''' so the box ends with its pre-dialog value.
    ''' </summary>
    Private Sub btnPrimShow_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrimShow.Click
        Dim str As String = ""
        Dim frm As New FrmShow(tbPRIM_VBK_GR12.Text, Me.Name, "")
        str = tbPRIM_VBK_GR12.Text
        frm.ShowDialog()
        tbPRIM_VBK_GR12.Text = str

    End Sub

    Private Sub btnPR_NOT_CALC_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPR_NOT_CALC_Info.Click
        Message.Information("Признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"" заполняется в случае, если по данному ПД в базе данных существует другая запись с признаком корректировки.", "Правило заполнения реквизита формы")
    End Sub

    Private Sub btnPR_NOT_SALDO_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPR_NOT_SALDO_Info.Click
        Message.Information("По умолчанию признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665"" устанавливается только для деклараций на товары, отображаемых в подразделе III.II ВБК." & vbCrLf & vbCrLf & "Если резидентом представлены документы, подтверждающие необходимость использования в расчётах показателей разделов IV и V ВБК информации по ДТ, которая включена в подраздел III.II ВБК, признак необходимо снять." & vbCrLf & "При этом (для исключения двойного счёта) всем ДТ в подразделе III.I ВБК, указанным в дополнительной информации (графа 12 подраздела III.II ВБК), необходимо установить данный признак.", "Правило заполнения реквизита формы")
    End Sub

    Private Sub tbPRIM_VBK_GR12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPRIM_VBK_GR12.TextChanged
        ' The view button is enabled only when there is some note text to show; an empty box
        ' disables it.
        If tbPRIM_VBK_GR12.Text.Length > 0 Then
            btnPrimShow.Enabled = True
        Else
            btnPrimShow.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Locks the main document fields and the PS lookup buttons. Disabling chkPR_911 and chkPR_134
    ''' runs their EnabledChanged handlers, which uncheck them unless EnabledChangedByForm() returns
    ''' True.
    ''' </summary>
    Private Sub SetDTFieldsReadOnly()
        tbD_DOC.ReadOnly = True
        tbN_GTD.ReadOnly = True
        cmbKODD.Enabled = False
        cmbPS.Enabled = False
        cmbVALP.Enabled = False
        cmbNameVALP.Enabled = False
        tbSUMP.ReadOnly = True
        cmbVALK.Enabled = False
        cmbNameVALK.Enabled = False
        tbSUMK.ReadOnly = True
        btnFindPS.Enabled = False
        BtnClrPS.Enabled = False
        chkPR_911.Enabled = False
        chkPR_134.Enabled = False
    End Sub

    Private Sub chkPR_911_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_911.CheckedChanged
        ' Both PR_911 and PR_134 are inputs to the combined note, so each toggle rebuilds
        ' tbPRIM_VBK_Full.
        MakePrimVBK()
    End Sub

    Private Sub chkPR_911_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_911.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chkPR_911.Enabled = False Then
            chkPR_911.Checked = False
        End If
    End Sub

    Private Sub chkPR_911_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_911.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkPR_134_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_134.CheckedChanged
        MakePrimVBK()
    End Sub

    Private Sub chkPR_134_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_134.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chkPR_134.Enabled = False Then
            chkPR_134.Checked = False
        End If
    End Sub

    Private Sub chkPR_134_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_134.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnShowGTD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowGTD.Click
        ' Opens a read-only info form for the linked record. A GTD id wins when both ids are set;
        ' when both are empty nothing opens.
        If SPR_CONFIRM_GTD_ID.Length > 0 Or SPR_CONFIRM_STAT_ID.Length > 0 Then
            Dim frm As Form
            If SPR_CONFIRM_GTD_ID.Length > 0 Then
                frm = New FrmGTD_Info(SPR_CONFIRM_GTD_ID)
            Else
                frm = New FrmSTAT_Info(SPR_CONFIRM_STAT_ID)
            End If
            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Resets every certificate field, hides the correction group and unchecks chkKOR_SPR. It also
    ''' re-enables cmbPRIZ_138, so the user can choose a new certificate afterwards.
    ''' </summary>
    Private Sub btnClrSprInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClrSprInfo.Click
        cmbNumberSpravki.Text = ""
        tbD_PRED.Text = ""
        tbD_PRED_BANK.Text = ""
        tbD_ACCEPT.Text = ""
        tbNPP.Text = ""
        tbNPP_First.Text = ""
        tbNPP_Last.Text = ""
        tbDOLUpolnomB.Text = ""
        cmbFIOUpolnomB.Text = ""
        tbDOLUpolnomR1.Text = ""
        cmbFIOUpolnomR1.Text = ""
        tbDOLUpolnomR2.Text = ""
        cmbFIOUpolnomR2.Text = ""
        gbKOR_SPR.Visible = False
        PR_KOR_SPR_Visible = False
        chkKOR_SPR.Checked = False
        tbN_KOR_SPR.Text = ""
        tbD_SPR_PREV.Text = ""
        tbSPR_GUID.Text = ""

        cmbPRIZ_138.Enabled = True

        ' PS controls are unlocked again only when no PS id is fixed for the form (_ps_id = 0);
        ' otherwise the PS stays locked.
        If _ps_id = 0 Then
            cmbPS.Enabled = True
            btnFindPS.Enabled = True
            BtnClrPS.Enabled = True
        End If
    End Sub

    Private Sub tbD_VVOZ_TOV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_VVOZ_TOV.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_VVOZ_TOV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_VVOZ_TOV.LostFocus
        Dim IsDateOk As Boolean = True
        ' Only a date that passes formatting triggers a new control date; an invalid entry leaves
        ' tbKONTR_SROK_168T as it was.
        Common.FormatInputDate(tbD_VVOZ_TOV, IsDateOk)
        If IsDateOk = True Then
            tbKONTR_SROK_168T.Text = CalcKONTR_SROK_168T()
        End If
    End Sub

    Private Sub tbD_VVOZ_TOV_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_VVOZ_TOV.TextChanged
        Common.FiltrInputDate(tbD_VVOZ_TOV)
    End Sub

    Private Sub tbD_PRED_TAX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_TAX.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PRED_TAX_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_TAX.LostFocus
        Dim IsDateOk As Boolean = True
        Common.FormatInputDate(tbD_PRED_TAX, IsDateOk)
    End Sub

    Private Sub tbD_PRED_TAX_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_TAX.TextChanged
        Common.FiltrInputDate(tbD_PRED_TAX)
    End Sub

    ''' <summary>
    ''' Enter skips the tab order and goes straight to the statistics date box.
    ''' </summary>
    Private Sub tbD_TAX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_TAX.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            tbD_PRED_STAT.Focus()
        End If
    End Sub

    Private Sub tbD_TAX_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_TAX.LostFocus
        Dim IsDateOk As Boolean = True
        Common.FormatInputDate(tbD_TAX, IsDateOk)
    End Sub

    Private Sub tbD_TAX_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_TAX.TextChanged
        Common.FiltrInputDate(tbD_TAX)
    End Sub

    ''' <summary>
    ''' Disabling the box clears its date, unless EnabledChangedByForm() returns True.
    ''' </summary>
    Private Sub tbD_PRED_STAT_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_STAT.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbD_PRED_STAT.Enabled = False Then
            tbD_PRED_STAT.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' RCFortD_PRED_STAT holds the result of the last LostFocus check of this box. When it is
    ''' False, Enter keeps the user on TabDopInfo in the same box. Otherwise focus goes to the first
    ''' enabled of cmbKONTR_SROK, chkKOR_GTD or cmbNumberSpravki, and falls back to the document
    ''' date.
    ''' </summary>
    Private Sub tbD_PRED_STAT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_STAT.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            If RCFortD_PRED_STAT = True Then
                If cmbKONTR_SROK.Enabled = True Then
                    cmbKONTR_SROK.Focus()
                ElseIf chkKOR_GTD.Enabled = True Then
                    chkKOR_GTD.Focus()
                ElseIf cmbNumberSpravki.Enabled = True Then
                    TabSPR_CONFIRM.SelectedTab = TabSprInfo
                    cmbNumberSpravki.Focus()
                Else
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbD_DOC.Focus()
                End If
            Else
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                tbD_PRED_STAT.Focus()
            End If
        End If
    End Sub

    Private Sub tbD_PRED_STAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_STAT.LostFocus
        ' Stores the validation result for the KeyDown handler and refocuses the box on a bad
        ' date, so the user cannot leave an invalid value behind.
        RCFortD_PRED_STAT = Common.FormatInputDateForTab(tbD_PRED_STAT)
        If RCFortD_PRED_STAT = False Then
            tbD_PRED_STAT.Focus()
        End If

    End Sub

    Private Sub tbD_PRED_STAT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_STAT.TextChanged
        Common.FiltrInputDate(tbD_PRED_STAT)
    End Sub


    Private Sub gb168T_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gb168T.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        ' Disabling the group empties all four of its dates, so none of them remains once the
        ' group no longer applies.
        If gb168T.Enabled = False Then
            tbD_VVOZ_TOV.Text = ""
            tbD_PRED_TAX.Text = ""
            tbKONTR_SROK_168T.Text = ""
            tbD_TAX.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Returns "" when gb168T is disabled or both dates are empty. Otherwise it takes the import
    ''' date, or the document date when the import date is blank, adds two calendar months and
    ''' formats the result as dd.MM.yyyy.
    ''' </summary>
    Private Function CalcKONTR_SROK_168T() As String
        Dim result As String
        Dim d_vvoz_tov_168t As String = ""
        If gb168T.Enabled = False Then
            result = ""
        Else
            ' IIf evaluates both branches, which is harmless here because both are plain trimmed
            ' strings.
            d_vvoz_tov_168t = IIf(tbD_VVOZ_TOV.Text.Trim.Length > 0, tbD_VVOZ_TOV.Text.Trim, tbD_DOC.Text.Trim)
            If d_vvoz_tov_168t.Length > 0 Then
                ' DateAdd keeps the day of month where it can and moves it back to the last day
                ' when the target month is shorter; day 31 of a month whose second following month
                ' has 30 days gives day 30.
                result = Format(DateAdd(DateInterval.Month, 2, Common.Convert_DDdotMMdotYYYY_To_Date(d_vvoz_tov_168t)), "dd.MM.yyyy")
            Else
                result = ""
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Wired to btnVEKSEL_Info.Click. It edits the bill information in a dialog, copies the result
    ''' back and rebuilds the combined note.
    ''' </summary>
    Private Sub btnPrimVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVEKSEL_Info.Click
        Dim PS_isOpen As Boolean = False
        If cmbPS.Text.Trim.Length > 0 Then
            ' PS_isOpen receives the negation of IsPSOpen's result, and stays False when no PS is
            ' entered.
            PS_isOpen = Not IsPSOpen(_resident_id, cmbPS.Text.Trim)
        End If
        Dim frm As New FrmSPR_CONFIRM_PRIM_VBK_VEKS(tbVEKSEL.Text.Trim, PS_isOpen)
        frm.ShowDialog()
        tbVEKSEL.Text = frm.VEKSЕL.Trim
        ' Called directly because nothing shown here rebuilds the note when tbVEKSEL changes.
        MakePrimVBK()
    End Sub


    Private Sub chkPR_PDT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_PDT.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_KOR_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KOR.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        ' Clearing the correction number when the box is disabled keeps a stale number from being
        ' kept, unless EnabledChangedByForm() returns True.
        If tbN_KOR.Enabled = False Then
            tbN_KOR.Text = ""
        End If
    End Sub

    Private Sub tbN_KOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_KOR.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_KOR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KOR.TextChanged
        Common.FiltrInputNumber(tbN_KOR)
    End Sub

    ''' <summary>
    ''' Enter moves straight to the import date, the first field of the 168T group.
    ''' </summary>
    Private Sub tbU_ISB_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbU_ISB_ID.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            tbD_VVOZ_TOV.Focus()
        End If
    End Sub

    Public Shared Sub SPR_CONFIRM_DELETE(ByVal RESIDENT_ID As Integer, ByVal PD_ID As Integer, Optional ByVal isMessageOK As Boolean = True)
        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_DELETE_BY_PD_ID", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            .AddWithValue("@PD_ID", PD_ID)
            .AddWithValue("@UID", Current.User.UID)
            ' @RC is output only; its value is read after the command runs.
            .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
        End With
        Dim ei As ExecuteInfo = Sql.ExecuteCommand(cmd)
        If ei.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка удаления ПД.", ei.[Error], "Удаление ПД")
        Else
            ' Codes 10, 30, 50, 100 and 250 each show their own error. 0 shows success only when
            ' isMessageOK is True, which lets batch callers suppress it. Any other code shows
            ' nothing.
            Select Case cmd.Parameters("@RC").Value
                Case 10
                    Message.Error("Ошибка удаления ПД.", "")
                Case 30
                    Message.Error("Ошибка удаления ссылок в таблице нарушений при удалении ПД.", "")
                Case 50
                    Message.Error("Ошибка удаления ссылок на графические документы при удалении ПД.", "")
                Case 100
                    Message.Error("Ошибка регистрации события при удалении ПД.", "")
                Case 250
                    Message.Error("Ошибка удаления ссылок в Журнале регистрации входящих и исходящих документов валютного контроля при удалении ПД.", "")
                Case 0
                    If isMessageOK = True Then
                        Message.Information("Подтверждающий документ удалён.", "")
                    End If
            End Select
        End If
    End Sub

    Private Sub btnKOR_info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKOR_info.Click
        Message.Information("В графе 12 (""Признак корректировки"") строки СПД, содержащей скорректированные сведения, указывается дата заполнения СПД, ранее принятой банком УК, которая содержит сведения, подлежащие корректировке.", "Правило заполнения реквизита формы")
    End Sub

    Private Sub tbD_SPR_PREV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_PREV.LostFocus
        Dim IsDateOk As Boolean = True
        Common.FormatInputDate(tbD_SPR_PREV, IsDateOk)

    End Sub

    Private Sub tbD_SPR_PREV_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_PREV.TextChanged
        Common.FiltrInputDate(tbD_SPR_PREV)
    End Sub

    ''' <summary>
    ''' Reloads cmbNumberSpravki with the SPR_ID values for the resident, the given PS id and the
    ''' current PRIZ_138 choice, and returns True on success. On a query error it shows the message,
    ''' returns False and leaves the old list in place.
    ''' </summary>
    Private Function FillcmbSPR(ByVal ps_id As Integer) As Boolean
        Dim FillOK As Boolean = False
        Dim cmdCONFIRM As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT", CommandType.StoredProcedure)
        cmdCONFIRM.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmdCONFIRM.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
        cmdCONFIRM.Parameters.AddWithValue("@PS_ID", ps_id)
        ' The selected index is sent as text, so no selection is sent as "-1".
        cmdCONFIRM.Parameters.AddWithValue("@PRIZ_138", cmbPRIZ_138.SelectedIndex.ToString)

        Dim eqi As ExecuteQueryInfo = Sql.ExecuteQuery(cmdCONFIRM)
        If eqi.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка чтения информации списка СПД.", eqi.[Error], Me.Text)
            FillOK = False
        Else
            cmbNumberSpravki.Items.Clear()
            If eqi.DT.Rows.Count > 0 Then
                For Each drw As DataRow In eqi.DT.Rows
                    cmbNumberSpravki.Items.Add(drw("SPR_ID").ToString)
                Next
            End If
            ' Leaves the list with no item selected, even when rows were loaded, so the user must
            ' pick one.
            cmbNumberSpravki.SelectedIndex = -1
            FillOK = True
        End If
        Return FillOK
    End Function

    ''' <summary>
    ''' Answering No clears only tbU_ISB_ID and returns. Any other answer resets every input on the
    ''' form.
    ''' </summary>
    Private Sub ClearFields()
        Dim MesRes As DialogResult
        MesRes = Message.Question("Очистить информацию в полях ввода?", "Потоковый ввод", True)
        If MesRes = Windows.Forms.DialogResult.No Then
            tbU_ISB_ID.Text = ""
            Return
        End If
        ' The PS and its contract data are cleared only when the PS is not fixed for the form.
        If _ps_id = 0 Then
            cmbPS.SelectedIndex = -1
            Clear_DOGOVOR()
        End If


        tbN_GTD.Text = ""
        tbD_DOC.Text = ""
        cmbKODD.SelectedIndex = -1
        cmbDIRECTION.SelectedIndex = -1
        cmbPRIZ_POST.SelectedIndex = -1
        tbD_OZHID.Text = ""
        cmbVALP.SelectedIndex = -1
        tbSUMP.Text = ""
        tbSUMP_OZHID.Text = ""
        cmbVALK.SelectedIndex = -1
        tbSUMK.Text = ""
        tbSUMK_OZHID.Text = ""
        cmbKODS.SelectedIndex = -1
        chkKOR.Checked = False
        tbPrim.Text = ""
        cmbTYPE.SelectedIndex = -1
        cmbTYPES_CONFIRM.SelectedIndex = -1
        chkPR_NOT_CALC.Checked = False
        chkPR_NOT_SALDO.Checked = False
        chkPR_911.Checked = False
        chkPR_134.Checked = False
        chkPR_PDT.Checked = False
        chkPR_PERERAB.Checked = False

        ' The 168T dates are cleared by hand here because gb168T stays enabled, so its
        ' EnabledChanged handler does not run.
        tbD_VVOZ_TOV.Text = ""
        tbKONTR_SROK_168T.Text = ""
        tbD_PRED_TAX.Text = ""
        tbD_TAX.Text = ""

        tbD_PRED_STAT.Text = ""

        tbKONTR_SROK_DOGOVOR.Text = ""
        tbKONTR_SROK_PS.Text = ""
        cmbKONTR_SROK.Text = ""
        tbD_KONTR_SROK.Text = ""

        tbLAST_D_LOAD_GTD.Text = ""
        chkKOR_GTD.Checked = False
        tbN_KOR_GTD.Text = ""
        tbPRIM_VBK_GR12.Text = ""
        tbN_PS_DR.Text = ""
        tbD_CLOSE_DR.Text = ""
        tbD_LOAD.Text = ""
        tbD_AUTHORISE.Text = ""
        tbSPR_GUID.Text = ""
        tbU_ISB_ID.Text = ""
        tbSPR_ID_SELNEZO.Text = ""
        tbNPP_SELNEZO.Text = ""
        tbUNI_ID.Text = ""
        tbPRIM_VBK.Text = ""
        tbVEKSEL.Text = ""

        tbPR_DU.Text = ""
        tbPR1_DU.Text = ""
        chkPR_PROC_PLAT.Checked = False
        chkPR_NEVOZVR.Checked = False
        ' Cleared after tbPRIM_VBK, PR_PROC_PLAT and PR_NEVOZVR, whose change handlers call
        ' MakePrimVBK, so this last write leaves the combined note empty.
        tbPRIM_VBK_Full.Text = ""

        tbPR_265FZ.Text = ""
        tbSUM1_265FZ.Text = ""
        tbSUM1_N_265FZ.Text = ""
        tbSUM2_265FZ.Text = ""
        tbSUM2_N_265FZ.Text = ""

        ' Reuses the button handler to reset the certificate block and restore the PRIZ_138 and PS
        ' controls.
        btnClrSprInfo_Click(Me, System.EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Gathers the current field values and passes them to MakePRIM_VBK, writing its result to
    ''' tbPRIM_VBK_Full.
    ''' </summary>
    Private Sub MakePrimVBK()
        Dim type_kontr As String = ""
        ' The control type is taken from position 19 of the PS text, so any non-empty PS text must
        ' be at least 20 characters long. strVID_KONTR is used only when no PS is entered.
        If cmbPS.Text.Length > 0 Then
            type_kontr = cmbPS.Text.Substring(19, 1)
        ElseIf strVID_KONTR.Length > 0 Then
            type_kontr = strVID_KONTR
        End If
        tbPRIM_VBK_Full.Text = MakePRIM_VBK(cmbKODD.Text, tbD_DOC.Text.Trim, _
                                            type_kontr, _
                                            If(tbPR_N_RAZDEL_VBK.Text = "III.II", "2", "1"), _
                                            tbPRIM_VBK.Text.Trim, _
                                            chkPR_911.Checked, _
                                            chkPR_134.Checked, _
                                            If(tbPR_DU.Text.Length > 0, tbPR_DU.Text.Substring(0, 1), ""),
                                            If(tbPR1_DU.Text.Length > 0, tbPR1_DU.Text.Substring(0, Math.Min(2, tbPR1_DU.Text.Length)), ""),
                                            tbVEKSEL.Text, chkPR_PROC_PLAT.Checked, chkPR_NEVOZVR.Checked,
                                            cmbVALK.Text,
                                            If(tbPR_265FZ.Text.Length > 1, tbPR_265FZ.Text.Substring(0, 2), ""),
                                            If(tbPR_265FZ.Text.Length > 0, tbSUM1_265FZ.Text, ""),
                                            If(tbPR_265FZ.Text.Length > 0, tbSUM1_N_265FZ.Text, ""),
                                            If(tbPR_265FZ.Text.Length > 0, tbSUM2_265FZ.Text, ""),
                                            If(tbPR_265FZ.Text.Length > 0, tbSUM2_N_265FZ.Text, ""),
                                            tbFTS_LETTER_NUMBER.Text.Trim, tbFTS_LETTER_DATE.Text.Trim)
    End Sub


    Private Sub tbPRIM_VBK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_VBK.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Each edit of the user note immediately rebuilds the combined note.
    ''' </summary>
    Private Sub tbPRIM_VBK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPRIM_VBK.TextChanged
        MakePrimVBK()
    End Sub

    Private Sub chkPR_NEVOZVR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_NEVOZVR.CheckedChanged
        MakePrimVBK()

    End Sub

    Private Sub chkPR_PROC_PLAT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_PROC_PLAT.CheckedChanged
        MakePrimVBK()
    End Sub

    Private Sub btnPrim_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrim_Info.Click
        ' Lists the form fields that the combined note is built from; the text is fixed and does
        ' not read the controls.
        Message.Information("Итоговое примечание, отображаемое в ВБК, формируется на основании значений следующих реквизитов формы:" & vbCrLf & vbCrLf & _
                            "   - Примечание для ВБК;" & vbCrLf & _
                            "   - Информация о векселе;" & vbCrLf & _
                            "   - Оформление на основании 138-И пункта 9.1.1 / 181-И пункта 8.1.1;" & vbCrLf & _
                            "   - Оформление на основании 138-И пункта 13.4 / 181-И 11.3;" & vbCrLf & _
                            "   - Ввод на основании письма из ФТС России;" & vbCrLf & _
                            "   - Исполнение обязательств в счёт процентных платежей (признак «П»);" & vbCrLf & _
                            "   - Признак невозврата (признак «Ф»);" & vbCrLf & _
                            "   - Признак особенностей учёта информации по ДТ;" & vbCrLf & _
                            "   - Признак завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости;" & vbCrLf & _
                            "   - Информация о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 ст.2 265-ФЗ.", "Правило заполнения реквизита формы")
    End Sub

    Private Sub chkPR_NEVOZVR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_NEVOZVR.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkPR_PROC_PLAT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_PROC_PLAT.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on instead of going into the combined note box.
    ''' </summary>
    Private Sub tbPRIM_VBK_Full_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_VBK_Full.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


End Class

' Handles the confirmation form's input fields for the declaration, the import and tax dates, and
' the bank-control note. Edits to the note text, the two clause checkboxes and the bill dialog all
' lead to MakePrimVBK, which rebuilds the read-out note tbPRIM_VBK_Full through VK.MakePRIM_VBK.
' CheckPrimVBK sends the free note to a stored procedure and, if the user agrees, moves the
' recognised fragments into their own fields. Several places read the 20th character of LN_PS as a
' type code. Enabled-change handlers clear a control's value when it is disabled, unless
' EnabledChangedByForm reports true. tbD_PRED_STAT and LbForFocus2 share RCFortD_PRED_STAT to
' decide where focus goes after that date is validated.
Imports System.Data.SqlClient

Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security

Partial Public Class FrmSPR_CONFIRMD_138I
    Inherits System.Windows.Forms.Form

#Region "Размещение подтверждения по уведомлению"

#End Region

    Private Sub tbSUMK_OZHID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK_OZHID.LostFocus
        Common.FormatInputSum(tbSUMK_OZHID, 16)
    End Sub
    Private Sub btnPrimShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrimShow.Click
        ' The text is saved before the viewer opens and written back after it closes, so the field
        ' keeps its value whatever happens to the text inside FrmShow.
        Dim s As String = ""
        Dim frmShowForm As New FrmShow(tbPRIM_VBK_GR12.Text, Me.Name, "")
        s = tbPRIM_VBK_GR12.Text
        frmShowForm.ShowDialog()
        frmShowForm.Dispose()
        tbPRIM_VBK_GR12.Text = s
    End Sub
    ''' <summary>
    ''' Enter acts like Tab: SelectNextControl moves forward through tab-stop controls, including
    ''' nested ones, and wraps past the last. Marking the key as handled keeps the checkbox from
    ''' also acting on it.
    ''' </summary>
    Private Sub chkKOR_GTD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkKOR_GTD.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter from the note-details field leaves the ordinary tab order and jumps to the first field
    ''' on the authorised-persons tab.
    ''' </summary>
    Private Sub tbPRIM_VBK_GR12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_VBK_GR12.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.TabSPR_CONFIRM.SelectedTab = Me.TabUpolnom
            Me.tbDOLUpolnomB.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Clearing the checkbox on disable means a greyed-out flag does not stay set. The
    ''' EnabledChangedByForm guard lets the handler skip this step and leave the value as it is.
    ''' </summary>
    Private Sub chkPR_NOT_SALDO_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_NOT_SALDO.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not Me.chkPR_NOT_SALDO.Enabled Then
            Me.chkPR_NOT_SALDO.Checked = False
        End If
    End Sub
    Private Sub chkPR_NOT_SALDO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_NOT_SALDO.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' The viewer button is enabled only when the field holds something other than whitespace, so
    ''' an all-space note counts as empty.
    ''' </summary>
    Private Sub tbPRIM_VBK_GR12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPRIM_VBK_GR12.TextChanged
        If tbPRIM_VBK_GR12.Text.Trim.Length > 0 Then
            btnPrimShow.Enabled = True
        Else
            btnPrimShow.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' In edit mode, a 20th character other than 5 or 6 reveals the section label and field.
    ''' Nothing here hides them again, so once shown they stay visible. A non-empty number shorter
    ''' than 20 characters reaches Substring(19, 1) unguarded.
    ''' </summary>
    Private Sub LN_PS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LN_PS.TextChanged
        If _userOperation = Action.Edit Then
            If LN_PS.Text.Length > 0 AndAlso (LN_PS.Text.Substring(19, 1) <> "5" And LN_PS.Text.Substring(19, 1) <> "6") Then
                Me.lbPR_N_RAZDEL_VBK.Visible = True
                Me.tbPR_N_RAZDEL_VBK.Visible = True
            End If
        End If
    End Sub
    Private Sub btnPR_NOT_CALC_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPR_NOT_CALC_Info.Click
        Message.Information("Признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"" заполняется в случае, если по данному ПД в базе данных существует другая запись с признаком корректировки.", "Правило заполнения реквизита формы")
    End Sub
    Private Sub btnPR_NOT_SALDO_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPR_NOT_SALDO_Info.Click
        Message.Information("По умолчанию признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665"" устанавливается только для деклараций на товары, отображаемых в подразделе III.II ВБК." & vbCrLf & vbCrLf & "Если резидентом представлены документы, подтверждающие необходимость использования в расчётах показателей разделов IV и V ВБК информации по ДТ, которая включена в подраздел III.II ВБК, признак необходимо снять." & vbCrLf & "При этом (для исключения двойного счёта) всем ДТ в подразделе III.I ВБК, указанным в дополнительной информации (графа 12 подраздела III.II ВБК), необходимо установить данный признак.", "Правило заполнения реквизита формы")
    End Sub
    ''' <summary>
    ''' Called with no argument (False), it locks the declaration fields. With True it unlocks them.
    ''' Text boxes use ReadOnly, so they stay selectable, while combos and checkboxes use Enabled.
    ''' Disabling the two clause checkboxes fires their EnabledChanged handlers, which may uncheck
    ''' them and so rebuild the full note.
    ''' </summary>
    Private Sub SetDTFieldsReadOnly(Optional ByVal FieldsEnabled As Boolean = False)
        If FieldsEnabled = False Then
            Me.tbD_DOC.ReadOnly = True
            Me.tbN_GTD.ReadOnly = True
            Me.cmbKODD.Enabled = False
            Me.cmbVALP.Enabled = False
            Me.cmbNameVALP.Enabled = False
            Me.tbSUMP.ReadOnly = True
            Me.cmbVALK.Enabled = False
            Me.cmbNameVALK.Enabled = False
            Me.tbSUMK.ReadOnly = True
            Me.chkPR_911.Enabled = False
            Me.chkPR_134.Enabled = False
        Else
            Me.tbD_DOC.ReadOnly = False
            Me.tbN_GTD.ReadOnly = False
            Me.cmbKODD.Enabled = True
            Me.cmbVALP.Enabled = True
            Me.cmbNameVALP.Enabled = True
            Me.tbSUMP.ReadOnly = False
            Me.cmbVALK.Enabled = True
            Me.cmbNameVALK.Enabled = True
            Me.tbSUMK.ReadOnly = False
            Me.chkPR_911.Enabled = True
            Me.chkPR_134.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Each clause checkbox feeds the full note directly, so ticking or unticking rebuilds
    ''' tbPRIM_VBK_Full at once. This includes changes made from code in CheckPrimVBK.
    ''' </summary>
    Private Sub chkPR_911_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPR_911.CheckedChanged
        MakePrimVBK()
    End Sub
    Private Sub chkPR_911_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_911.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not Me.chkPR_911.Enabled Then
            Me.chkPR_911.Checked = False
        End If
    End Sub
    Private Sub chkPR_911_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_911.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkPR_134_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPR_134.CheckedChanged
        MakePrimVBK()
    End Sub
    Private Sub chkPR_134_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPR_134.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not Me.chkPR_134.Enabled Then
            Me.chkPR_134.Checked = False
        End If
    End Sub
    Private Sub chkPR_134_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_134.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The details window opens only when a declaration id is set; otherwise the click does
    ''' nothing.
    ''' </summary>
    Private Sub btnShowGTD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowGTD.Click
        If SPR_CONFIRM_GTD_ID.Length > 0 Then
            Dim frmShowAD As New FrmGTD_Info(SPR_CONFIRM_GTD_ID)
            frmShowAD.ShowDialog()
            frmShowAD.Dispose()
        End If
    End Sub
    Private Sub tbD_VVOZ_TOV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_VVOZ_TOV.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' The flag starts True and goes to FormatInputDate. The control term is recalculated only if
    ''' the flag is still True afterwards, so a date that fails formatting leaves tbKONTR_SROK_168T
    ''' unchanged.
    ''' </summary>
    Private Sub tbD_VVOZ_TOV_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_VVOZ_TOV.LostFocus
        Dim RCFortD_VVOZ_TOV As Boolean = True
        Common.FormatInputDate(tbD_VVOZ_TOV, RCFortD_VVOZ_TOV)
        If RCFortD_VVOZ_TOV Then
            tbKONTR_SROK_168T.Text = CalcKONTR_SROK_168T()
        End If
    End Sub
    Private Sub tbD_VVOZ_TOV_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_VVOZ_TOV.TextChanged
        Common.FiltrInputDate(tbD_VVOZ_TOV)
    End Sub
    Private Sub tbD_PRED_TAX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_TAX.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_PRED_TAX_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PRED_TAX.LostFocus
        Dim RCFortD_PRED_TAX As Boolean = True
        Common.FormatInputDate(tbD_PRED_TAX, RCFortD_PRED_TAX)
    End Sub
    Private Sub tbD_PRED_TAX_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_TAX.TextChanged
        Common.FiltrInputDate(tbD_PRED_TAX)
    End Sub
    ''' <summary>
    ''' Enter skips the remaining tab order and goes straight to tbD_PRED_STAT.
    ''' </summary>
    Private Sub tbD_TAX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_TAX.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbD_PRED_STAT.Focus()
        End If
    End Sub
    Private Sub tbD_TAX_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_TAX.LostFocus
        Dim RCFortD_TAX As Boolean = True
        Common.FormatInputDate(tbD_TAX, RCFortD_TAX)
    End Sub
    Private Sub tbD_TAX_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_TAX.TextChanged
        Common.FiltrInputDate(tbD_TAX)
    End Sub
    Private Sub tbD_PRED_STAT_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_STAT.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not Me.tbD_PRED_STAT.Enabled Then
            Me.tbD_PRED_STAT.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Focus moves to the relay label LbForFocus2. Windows sends the losing control its LostFocus
    ''' before the label gets GotFocus, so the validation below has already set RCFortD_PRED_STAT
    ''' when the label routes focus.
    ''' </summary>
    Private Sub tbD_PRED_STAT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_STAT.KeyDown
        If e.KeyCode = Keys.Enter Then
            LbForFocus2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The result goes into the form-level RCFortD_PRED_STAT, which LbForFocus2_GotFocus reads. An
    ''' invalid date pulls focus back here so the user must correct it.
    ''' </summary>
    Private Sub tbD_PRED_STAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_STAT.LostFocus
        RCFortD_PRED_STAT = Common.FormatInputDateForTab(tbD_PRED_STAT)
        If Not RCFortD_PRED_STAT Then
            Me.tbD_PRED_STAT.Focus()
        End If
    End Sub
    Private Sub tbD_PRED_STAT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_STAT.TextChanged
        Common.FiltrInputDate(tbD_PRED_STAT)
    End Sub

    ''' <summary>
    ''' Acts as a focus relay after tbD_PRED_STAT. When the date is valid, focus goes to the first
    ''' enabled control among cmbKONTR_SROK and tbD_KONTR_SROK, or else to the authorised-persons
    ''' tab. When it is invalid, the extra-info tab is reselected and focus returns to the date.
    ''' </summary>
    Private Sub LbForFocus2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbForFocus2.GotFocus
        If RCFortD_PRED_STAT Then
            If Me.cmbKONTR_SROK.Enabled Then
                Me.cmbKONTR_SROK.Focus()
            Else
                If Me.tbD_KONTR_SROK.Enabled Then
                    Me.tbD_KONTR_SROK.Focus()
                Else
                    Me.TabSPR_CONFIRM.SelectedTab = Me.TabUpolnom
                    Me.tbDOLUpolnomB.Focus()
                End If
            End If
        Else
            Me.TabSPR_CONFIRM.SelectedTab = Me.TabDopInfo
            Me.tbD_PRED_STAT.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Disabling the group blanks all four of its date fields, the calculated control term
    ''' included. This way stale dates are not kept for a section that no longer applies.
    ''' </summary>
    Private Sub gb168T_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gb168T.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not gb168T.Enabled Then
            Me.tbD_VVOZ_TOV.Text = ""
            Me.tbD_PRED_TAX.Text = ""
            Me.tbKONTR_SROK_168T.Text = ""
            Me.tbD_TAX.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Returns the import date plus two calendar months in dd.MM.yyyy, falling back to tbD_DOC when
    ''' no import date is entered. It returns an empty string when the group is disabled or both
    ''' dates are blank. Example: 10.01 of a year becomes 10.03 of the same year. DateAdd clamps to
    ''' the month's end, so 31.12 becomes the last day of the following February.
    ''' </summary>
    Private Function CalcKONTR_SROK_168T() As String
        Dim s As String = ""
        Dim Dtmp As String = ""
        If Not Me.gb168T.Enabled Then Return ""
        ' IIf evaluates both branches, but each branch is only a trimmed text, so choosing between
        ' them has no side effect.
        Dtmp = CStr(IIf(Me.tbD_VVOZ_TOV.Text.Trim.Length > 0, Me.tbD_VVOZ_TOV.Text.Trim, Me.tbD_DOC.Text.Trim))
        If Dtmp.Length > 0 Then
            s = Format(DateAdd(DateInterval.Month, 2, Common.Convert_DDdotMMdotYYYY_To_Date(Dtmp)), "dd.MM.yyyy")
        Else
            s = ""
        End If
        Return s
    End Function

    ''' <summary>
    ''' Wired to btnVEKSEL_Info despite its name. The flag passed to the bill dialog is the negation
    ''' of VK.IsPSOpen, and stays False when LN_PS is empty. Whatever the dialog returns replaces
    ''' tbVEKSEL. The full note is then rebuilt explicitly, because a change to tbVEKSEL does not
    ''' trigger a rebuild through any handler here.
    ''' </summary>
    Private Sub btnPrimVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVEKSEL_Info.Click
        Dim IsPSOpen As Boolean = False
        If Me.LN_PS.Text.Trim.Length > 0 Then
            IsPSOpen = Not VK.IsPSOpen(_resident_id, Me.LN_PS.Text.Trim)
        End If
        Dim frmPrimVBK As New FrmSPR_CONFIRM_PRIM_VBK_VEKS(Me.tbVEKSEL.Text.Trim, IsPSOpen)
        frmPrimVBK.ShowDialog()
        Me.tbVEKSEL.Text = frmPrimVBK.VEKSЕL.Trim
        frmPrimVBK.Dispose()
        MakePrimVBK()
    End Sub
    Private Sub chkPR_PDT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_PDT.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_GTD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_GTD.TextChanged
    End Sub
    Private Sub LN_PS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LN_PS.Click
    End Sub
    ''' <summary>
    ''' Disabling the correction-number field empties it, unless EnabledChangedByForm reports the
    ''' change as form-driven.
    ''' </summary>
    Private Sub tbN_KOR_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KOR.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbN_KOR.Enabled = False Then
            tbN_KOR.Text = ""
        End If
    End Sub
    Private Sub tbN_KOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_KOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbN_KOR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KOR.TextChanged
        Common.FiltrInputNumber(Me.tbN_KOR)
    End Sub

    Private Sub tbU_ISB_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbU_ISB_ID.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TabSPR_CONFIRM.SelectedTab = Me.TabUpolnom
            Me.tbDOLUpolnomB.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Composes the full note from the current controls. It passes the 20th character of LN_PS as
    ''' the type, "2" for section III.II and "1" for any other or empty value, the first character
    ''' of tbPR_DU and at most the first two of tbPR1_DU. The trailing arguments are fixed False and
    ''' empty values. Example: tbPR1_DU "A" passes "A", while "ABC" passes "AB".
    ''' </summary>
    Private Sub MakePrimVBK()
        tbPRIM_VBK_Full.Text = VK.MakePRIM_VBK(cmbKODD.Text, tbD_DOC.Text.Trim, If(Me.LN_PS.Text.Length > 0, Me.LN_PS.Text.Trim.Substring(19, 1), ""), If(Me.tbPR_N_RAZDEL_VBK.Text = "III.II", "2", "1"), Me.tbPRIM_VBK.Text.Trim, Me.chkPR_911.Checked, Me.chkPR_134.Checked, If(tbPR_DU.Text.Length > 0, tbPR_DU.Text.Substring(0, 1), ""), If(tbPR1_DU.Text.Length > 0, tbPR1_DU.Text.Substring(0, Math.Min(2, tbPR1_DU.Text.Length)), ""), Me.tbVEKSEL.Text, False, False, "", "", "", "", "", "", "", "")
    End Sub

    ''' <summary>
    ''' Every keystroke in the free note rebuilds the full note, so tbPRIM_VBK_Full follows the
    ''' typing live.
    ''' </summary>
    Private Sub tbPRIM_VBK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPRIM_VBK.TextChanged
        MakePrimVBK()
    End Sub
    ''' <summary>
    ''' The listed inputs match what MakePrimVBK feeds into the composed note, so this text should
    ''' change along with that call.
    ''' </summary>
    Private Sub btnPrim_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrim_Info.Click
        Message.Information("Итоговое примечание, отображаемое в ВБК, формируется на основании значений следующих реквизитов формы:" & vbCrLf & vbCrLf & "   - Примечание для ВБК;" & vbCrLf & "   - Информация о векселе;" & vbCrLf & "   - Оформление на основании 138-И пункта 9.1.1 / 181-И пункта 8.1.1;" & vbCrLf & "   - Оформление на основании 138-И пункта 13.4 / 181-И 11.3;" & vbCrLf & "   - Исполнение обязательств в счёт процентных платежей (признак «П»);" & vbCrLf & "   - Признак невозврата (признак «Ф»);" & vbCrLf & "   - Признак особенностей учёта информации по ДТ;" & vbCrLf & "   - Признак завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости.", "Правило заполнения реквизита формы")
    End Sub
    Private Sub tbVEKSEL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbVEKSEL.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbPRIM_VBK_Full_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_VBK_Full.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Sends the trimmed note to dbo.SPR_CONFIRM_PRIM_VBK_SPLIT. The note goes in as an InputOutput
    ''' parameter, and seven outputs come back; each non-null output marks a fragment of the note
    ''' that belongs elsewhere. If execution fails, an error is shown and the form is left
    ''' untouched.
    ''' </summary>
    Private Sub CheckPrimVBK()
        ' Trimming here also fires TextChanged when the text actually changes, so the full note is
        ' rebuilt before the check runs.
        Me.tbPRIM_VBK.Text = Me.tbPRIM_VBK.Text.Trim

        Dim cmd As SqlCommand
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_PRIM_VBK_SPLIT", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@KODD", cmbKODD.Text)
            ' The type code is the 20th character of LN_PS, or NULL when the number is empty,
            ' matching the value MakePrimVBK uses.
            .AddWithValue("@UK_TYPE", If(LN_PS.Text.Length <= 0, DBNull.Value, LN_PS.Text.Trim.Substring(19, 1)))
            .AddWithValue("@PR_N_RAZDEL_VBK", If(Me.tbPR_N_RAZDEL_VBK.Text = "III.II", "2", "1"))
            .AddWithValue("@PRIM_VBK", Me.tbPRIM_VBK.Text).Direction = ParameterDirection.InputOutput
            .Add("@PR_911", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR_134", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR_DU", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR1_DU", SqlDbType.Char, 2).Direction = ParameterDirection.Output
            .Add("@VEKSEL", SqlDbType.VarChar, 500).Direction = ParameterDirection.Output
            .Add("@PR_PROC_PLAT", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR_NEVOZVR", SqlDbType.Char, 1).Direction = ParameterDirection.Output
        End With

        Dim info As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If info.Status <> ExecuteCommandStatus.Complete Then
            BCCAS.Message.Error("Ошибка при проверке корректного заполнения примечания.", info.Error, Me.Text)
            Exit Sub
        End If

        Dim message1 As String = ""
        ' message1 covers fragments that can only be removed, because those values come solely
        ' from the customs-service load. Either non-null flag produces it; when both are present,
        ' the two phrases are joined with "and".
        If Not (IsDBNull(cmd.Parameters("@PR_DU").Value) And IsDBNull(cmd.Parameters("@PR1_DU").Value)) Then
            If Not IsDBNull(cmd.Parameters("@PR_DU").Value) Then message1 = "Информация о признаке особенностей учёта информации по ДТ"
            If Not IsDBNull(cmd.Parameters("@PR1_DU").Value) Then message1 = If(message1.Length = 0, "Информация о признаке завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости", message1 & " и признаке завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости")
            message1 = message1 & " может быть получена исключительно при загрузке из ФТС России." & vbCrLf & "Данная информация будет исключена из поля ""Иная дополнительная информации (примечание)""."
        End If

        Dim message2 As String = ""

        ' message2 lists the fragments that have their own fields on the form. Each present output
        ' adds one line to the list.
        If Not (IsDBNull(cmd.Parameters("@PR_911").Value) And IsDBNull(cmd.Parameters("@PR_134").Value) And IsDBNull(cmd.Parameters("@VEKSEL").Value) And IsDBNull(cmd.Parameters("@PR_PROC_PLAT").Value) And IsDBNull(cmd.Parameters("@PR_NEVOZVR").Value)) Then
            message2 = "Следующая информация должна быть отражена в соответсвующих полях:" & vbCrLf & If(Not IsDBNull(cmd.Parameters("@VEKSEL").Value), " - Информация о векселе;" & vbCrLf, "") & If(Not IsDBNull(cmd.Parameters("@PR_911").Value), " - Оформление на основании 138-И пункта 9.1.1 / 181-И пункта 8.1.1;" & vbCrLf, "") & If(Not IsDBNull(cmd.Parameters("@PR_134").Value), " - Оформление на основании 138-И пункта 13.4 / 181-И 11.3;" & vbCrLf, "") & If(Not IsDBNull(cmd.Parameters("@PR_PROC_PLAT").Value), " - Исполнение обязательств в счёт процентных платежей (признак «П»);" & vbCrLf, "") & If(Not IsDBNull(cmd.Parameters("@PR_NEVOZVR").Value), " - Признак невозврата (признак «Ф»).", "")
        End If

        If message1.Length > 0 Or message2.Length > 0 Then
            ' The question wording depends on the case: if only removable fragments were found, it
            ' offers just to exclude them. A Yes answer applies the changes below, and any other
            ' answer leaves every field as it was.
            If Message.Question("В поле ""Иная дополнительная информации (примечание)"" содержится избыточная информация." & vbCrLf & vbCrLf & If(message1.Length > 0, message1 & If(message2.Length > 0, vbCrLf & message2, ""), message2), If(message2.Length > 0, "Исключить избыточную информацию из поля ""Иная дополнительная информации (примечание)"" и отразить в соответствующих полях?", "Исключить избыточную информацию из поля ""Иная дополнительная информации (примечание)""?"), "Проверка примечания", True) = Windows.Forms.DialogResult.Yes Then
                ' Checkboxes are only switched on and never cleared. Each switch fires
                ' CheckedChanged and so rebuilds the full note.
                If Not IsDBNull(cmd.Parameters("@PR_911").Value) AndAlso chkPR_911.Checked = False Then chkPR_911.Checked = True
                If Not IsDBNull(cmd.Parameters("@PR_134").Value) AndAlso Me.chkPR_134.Checked = False Then chkPR_134.Checked = True
                ' The bill text from the procedure fills tbVEKSEL only when it is empty, so an
                ' existing entry is kept.
                If Not IsDBNull(cmd.Parameters("@VEKSEL").Value) AndAlso tbVEKSEL.Text.Length = 0 Then tbVEKSEL.Text = cmd.Parameters("@VEKSEL").Value.ToString
                ' The note is replaced last with the procedure's returned @PRIM_VBK. Its
                ' TextChanged rebuild, when the text changes, therefore already sees the updated
                ' checkboxes and bill text.
                tbPRIM_VBK.Text = cmd.Parameters("@PRIM_VBK").Value.ToString
            End If
        End If
    End Sub

End Class

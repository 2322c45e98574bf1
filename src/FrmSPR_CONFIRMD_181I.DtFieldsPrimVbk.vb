' Edits the customs-declaration (ДТ) block of the FrmSPR_CONFIRMD_181I form. Read_DT_FROM_GTD
' fills the declaration fields from one GTD row, and choosing a contract in cmbUK sets the
' currency lists, the КОДД code, the next certificate number and which flags may be used. Most
' flag, note and contract handlers call MakePrimVBK, which rebuilds the full ВБК note in
' tbPRIM_VBK_Full from the current state of many controls. The EnabledChanged handlers clear a
' control's value when it is disabled, unless EnabledChangedByForm returns True. The KeyDown
' handlers make Enter move focus forward.
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the declaration identified by gBANK_ID and PD_ID_GTD_ID and copies its number, date,
    ''' sum and currency into the form. It also resets the expected sums, the section, correction
    ''' and group-12 note fields. If the procedure returns no rows, the user sees an error and the
    ''' form is closed and disposed.
    ''' </summary>
    Private Sub Read_DT_FROM_GTD()
        'чтение по PD_ID_GTD_ID из GTD - общих данных по ДТ
        Dim d As DataSet = New DataSet
        Dim da As SqlDataAdapter
        Try
            ' Both identifiers are joined into the EXECUTE text, and PD_ID_GTD_ID is wrapped in
            ' single quotes, so the GTD_ID parameter is passed as a string literal.
            da = New SqlDataAdapter("EXECUTE GTD_SEL_BY_ID  @BANK_ID     = " & gBANK_ID.ToString & ", @GTD_ID      = '" & PD_ID_GTD_ID & "'", gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(d)
            ' With no rows the form is closed and disposed before Exit Sub. The Finally block
            ' still runs after that.
            If d.Tables(0).Rows.Count <= 0 Then
                MsgError("ТД не найдена.", Me.Text)
                Me.Close()
                Me.Dispose(True)
                Exit Sub
            Else
                If IsDBNull(d.Tables(0).Rows(0)("ND")) Then
                    Me.tbN_GTD.Text = ""
                Else
                    Me.tbN_GTD.Text = d.Tables(0).Rows(0)("ND").ToString.Trim
                End If
                ' The 20th character of the trimmed contract text picks the КОДД entry: "1"
                ' selects "01_3" and "2" selects "01_4". Any other value leaves cmbKODD unchanged.
                ' A contract text shorter than 20 characters makes Substring throw, and the Catch
                ' reports it as a GTD read error.
                If Me.cmbUK.Text.Trim.Length > 0 Then
                    If Me.cmbUK.Text.Trim.Substring(19, 1) = "1" Then Me.cmbKODD.SelectedIndex = cmbKODD.FindStringExact("01_3")
                    If Me.cmbUK.Text.Trim.Substring(19, 1) = "2" Then Me.cmbKODD.SelectedIndex = cmbKODD.FindStringExact("01_4")
                End If
                Dim datex As String = ""
                ' Only a 23-character number yields a date. Characters 10–11 give the day, 12–13
                ' the month, and 14–15 the two-digit year, which is prefixed with "20". Any other
                ' length leaves tbD_DOC empty.
                If Me.tbN_GTD.Text.Trim.Length = 23 Then
                    datex = Me.tbN_GTD.Text.Trim.Substring(9, 2) & "." & Me.tbN_GTD.Text.Trim.Substring(11, 2) & ".20" & Me.tbN_GTD.Text.Trim.Substring(13, 2)
                End If
                Me.tbD_DOC.Text = datex
                If IsDBNull(d.Tables(0).Rows(0)("G222")) Then
                    Me.tbSUMK.Text = ""
                Else
                    Me.tbSUMK.Text = d.Tables(0).Rows(0)("G222").ToString.Trim
                End If

                ' Clearing the name list first avoids showing a stale name. The index found in the
                ' code list cmbVALK is then applied to cmbNameVALK, so the two lists are expected
                ' to hold items in the same order. If KOD is not found, FindStringExact returns -1
                ' and the name stays unselected.
                Me.cmbNameVALK.SelectedIndex = -1
                Me.cmbVALK.Text = d.Tables(0).Rows(0)("KOD").ToString.Trim
                Me.cmbNameVALK.SelectedIndex = cmbVALK.FindStringExact(d.Tables(0).Rows(0)("KOD").ToString.Trim)

                Me.cmbNameVALP.SelectedIndex = -1
                ' The payment currency and sum start as copies of the contract currency and sum
                ' taken from the declaration.
                Me.cmbVALP.Text = Me.cmbVALK.Text
                Me.cmbNameVALP.SelectedIndex = cmbVALP.FindStringExact(d.Tables(0).Rows(0)("KOD").ToString.Trim)
                Me.tbSUMP.Text = Me.tbSUMK.Text
                Me.tbSUMP_OZHID.Text = ""
                Me.tbSUMK_OZHID.Text = ""
                Me.tbPR_N_RAZDEL_VBK.Text = ""
                Me.tbLAST_D_LOAD_GTD.Text = ""
                Me.chkKOR_GTD.Checked = False
                Me.tbN_KOR_GTD.Text = ""
                Me.tbPRIM_VBK_GR12.Text = ""
            End If

        Catch ex As Exception
            ' Any failure while reading or applying the row, including a missing column or a
            ' Substring out of range, ends up here and leaves the form open.
            MsgError("Ошибка чтения информации из таблицы GTD." & vbCrLf & ex.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub
    Private Sub tbSUMP_OZHID_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP_OZHID.EnabledChanged
        ' Disabling the expected payment sum clears it, so a hidden value cannot survive in the
        ' record. This does not happen when EnabledChangedByForm returns True.
        If EnabledChangedByForm() Then Exit Sub
        If Me.tbSUMP_OZHID.Enabled = False Then
            Me.tbSUMP_OZHID.Text = ""
        End If
    End Sub
    Private Sub tbSUMP_OZHID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP_OZHID.GotFocus
        ' Setting SelectionLength to 0 keeps focus entry from selecting the whole text.
        tbSUMP_OZHID.SelectionLength = 0
    End Sub
    Private Sub tbSUMP_OZHID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMP_OZHID.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The arguments are forward, tab stops only, nested controls included and wrap around,
            ' so Enter behaves like Tab.
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbSUMP_OZHID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP_OZHID.TextChanged
        ' FiltrInputSum runs on each text change. FormatInputSum runs on leaving the field with 16
        ' as its length argument.
        FiltrInputSum(Me.tbSUMP_OZHID)
    End Sub
    Private Sub tbSUMP_OZHID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP_OZHID.LostFocus
        FormatInputSum(Me.tbSUMP_OZHID, 16)
    End Sub
    Private Sub tbSUMK_OZHID_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK_OZHID.EnabledChanged
        ' Same clearing rule as tbSUMP_OZHID, applied to the expected contract sum.
        If EnabledChangedByForm() Then Exit Sub
        If Me.tbSUMK_OZHID.Enabled = False Then
            Me.tbSUMK_OZHID.Text = ""
        End If
    End Sub
    Private Sub tbSUMK_OZHID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK_OZHID.GotFocus
        tbSUMK_OZHID.SelectionLength = 0
    End Sub
    Private Sub tbSUMK_OZHID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK_OZHID.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbSUMK_OZHID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK_OZHID.TextChanged
        FiltrInputSum(Me.tbSUMK_OZHID)
    End Sub
    Private Sub tbSUMK_OZHID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK_OZHID.LostFocus
        FormatInputSum(Me.tbSUMK_OZHID, 16)
    End Sub
    Private Sub btnPrimShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrimShow.Click
        ' The group-12 note text is saved before FrmShow opens and written back after it closes,
        ' so the field keeps the value it had before the dialog.
        Dim buf As String = ""
        Dim frm As New FrmShow(Me.tbPRIM_VBK_GR12.Text, Me.Name, "")
        buf = Me.tbPRIM_VBK_GR12.Text
        frm.ShowDialog()
        frm.Dispose()
        Me.tbPRIM_VBK_GR12.Text = buf
    End Sub
    Private Sub chkKOR_GTD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkKOR_GTD.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled = True stops the Enter key from being processed further by the control
            ' before focus moves.
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPRIM_VBK_GR12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_VBK_GR12.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the group-12 note does not follow tab order. It switches to the TabUpolnom
            ' page and focuses tbDOLUpolnomB.
            Me.TabSPR_CONFIRM.SelectedTab = TabUpolnom
            Me.tbDOLUpolnomB.Focus()
        End If
    End Sub
    Private Sub chkPR_NOT_SALDO_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_NOT_SALDO.EnabledChanged
        ' Disabling this flag also unchecks it, unless EnabledChangedByForm returns True.
        If EnabledChangedByForm() Then Exit Sub
        If Me.chkPR_NOT_SALDO.Enabled = False Then
            Me.chkPR_NOT_SALDO.Checked = False
        End If
    End Sub
    Private Sub chkPR_NOT_SALDO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_NOT_SALDO.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPRIM_VBK_GR12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPRIM_VBK_GR12.TextChanged
        ' The view button is enabled only when the note has non-blank text, so an empty note
        ' cannot be opened in FrmShow.
        If Me.tbPRIM_VBK_GR12.Text.Trim.Length > 0 Then
            Me.btnPrimShow.Enabled = True
        Else
            Me.btnPrimShow.Enabled = False
        End If
    End Sub
    Private Sub btnPR_NOT_CALC_Info_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPR_NOT_CALC_Info.Click
        BCCAS.Message.Information("Признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"" заполняется в случае, если по данному ПД в базе данных существует другая запись с признаком корректировки.", "Правило заполнения реквизита формы")
    End Sub
    Private Sub btnPR_NOT_SALDO_Info_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPR_NOT_SALDO_Info.Click
        BCCAS.Message.Information("По умолчанию признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665"" устанавливается только для деклараций на товары, отображаемых в подразделе III.II ВБК." & vbCrLf & vbCrLf & _
                            "Если резидентом представлены документы, подтверждающие необходимость использования в расчётах показателей разделов IV и V ВБК информации по ДТ, которая включена в подраздел III.II ВБК, признак необходимо снять." & vbCrLf & _
                            "При этом (для исключения двойного счёта) всем ДТ в подразделе III.I ВБК, указанным в дополнительной информации (графа 12 подраздела III.II ВБК), необходимо установить данный признак.", _
                            "Правило заполнения реквизита формы")
    End Sub
    ''' <summary>
    ''' With the default False, the declaration date, number, sums, КОДД, currency lists and both
    ''' point flags are locked. With True they are all unlocked. Disabling chkPR_911 and chkPR_134
    ''' fires their EnabledChanged handlers, which uncheck them unless EnabledChangedByForm returns
    ''' True. That in turn rebuilds the ВБК note through CheckedChanged.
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
    Private Sub chkPR_911_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_911.CheckedChanged
        ' Each change of this flag rebuilds the full ВБК note, because MakePrimVBK passes the
        ' flag's state to MakePRIM_VBK.
        MakePrimVBK()
    End Sub
    Private Sub chkPR_911_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_911.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Me.chkPR_911.Enabled = False Then
            Me.chkPR_911.Checked = False
        End If
    End Sub
    Private Sub chkPR_911_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_911.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub chkPR_134_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_134.CheckedChanged
        MakePrimVBK()
    End Sub
    Private Sub chkPR_134_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_134.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Me.chkPR_134.Enabled = False Then
            Me.chkPR_134.Checked = False
        End If
    End Sub
    Private Sub chkPR_134_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_134.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub btnShowGTD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowGTD.Click
        ' A declaration ID takes priority. The statistics form opens only when SPR_CONFIRM_GTD_ID
        ' is empty and SPR_CONFIRM_STAT_ID is not. When both are empty, nothing happens.
        If Me.SPR_CONFIRM_GTD_ID.Length > 0 Or Me.SPR_CONFIRM_STAT_ID.Length > 0 Then
            Dim f As Form
            If Me.SPR_CONFIRM_GTD_ID.Length <= 0 Then
                f = New FrmSTAT_Info(Me.SPR_CONFIRM_STAT_ID)

            Else
                f = New FrmGTD_Info(Me.SPR_CONFIRM_GTD_ID)
            End If
            f.ShowDialog()
            f.Dispose()
        End If
    End Sub
    Private Sub tbD_VVOZ_TOV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_VVOZ_TOV.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbD_VVOZ_TOV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_VVOZ_TOV.LostFocus
        ' The control term is recalculated only when newLen is True after FormatInputDate has
        ' formatted the goods-entry date.
        Dim newLen As Boolean = True
        FormatInputDate(Me.tbD_VVOZ_TOV, newLen)
        If newLen Then
            Me.tbKONTR_SROK_168T.Text = CalcKONTR_SROK_168T()
        End If
    End Sub
    Private Sub tbD_VVOZ_TOV_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_VVOZ_TOV.TextChanged
        FiltrInputDate(Me.tbD_VVOZ_TOV)
    End Sub
    Private Sub tbD_PRED_TAX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_TAX.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbD_PRED_TAX_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_TAX.LostFocus
        Dim newLen As Boolean = True
        FormatInputDate(Me.tbD_PRED_TAX, newLen)
    End Sub
    Private Sub tbD_PRED_TAX_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_PRED_TAX.TextChanged
        FiltrInputDate(Me.tbD_PRED_TAX)
    End Sub
    Private Sub tbD_TAX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_TAX.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter here skips tab order and jumps straight to tbU_ISB_ID.
            Me.tbU_ISB_ID.Focus()
        End If
    End Sub
    Private Sub tbD_TAX_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_TAX.LostFocus
        Dim newLen As Boolean = True
        FormatInputDate(Me.tbD_TAX, newLen)
    End Sub
    Private Sub tbD_TAX_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_TAX.TextChanged
        FiltrInputDate(Me.tbD_TAX)
    End Sub
    Private Sub gb168T_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gb168T.EnabledChanged
        ' Disabling the group box clears all four of its date fields, including the calculated
        ' control term, unless EnabledChangedByForm returns True.
        If EnabledChangedByForm() Then Exit Sub
        If Me.gb168T.Enabled = False Then
            Me.tbD_VVOZ_TOV.Text = ""
            Me.tbD_PRED_TAX.Text = ""
            Me.tbKONTR_SROK_168T.Text = ""
            Me.tbD_TAX.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Returns the control term as the base date plus two calendar months, formatted dd.MM.yyyy.
    ''' The base date is the goods-entry date, or the declaration date in tbD_DOC if the entry date
    ''' is blank. The result is empty when gb168T is disabled or both dates are blank.
    ''' </summary>
    Private Function CalcKONTR_SROK_168T() As String
        Dim result As String = ""
        Dim buf As String = ""
        If Me.gb168T.Enabled = False Then
            CalcKONTR_SROK_168T = ""
            Exit Function
        Else
            buf = IIf(Me.tbD_VVOZ_TOV.Text.Trim.Length > 0, Me.tbD_VVOZ_TOV.Text.Trim, Me.tbD_DOC.Text.Trim).ToString
            If buf.Length > 0 Then
                ' DateAdd clamps to the end of a shorter month. For example, 31 December plus two
                ' months gives the last day of February, not a date in March.
                result = Format(DateAdd(DateInterval.Month, 2, Convert_DDdotMMdotYYYY_To_Date(buf)), "dd.MM.yyyy")
            Else
                result = ""
            End If
        End If
        CalcKONTR_SROK_168T = result
    End Function
    ''' <summary>
    ''' Handles btnVEKSEL_Info. The bill dialog gets the current bill text and a closed flag, which
    ''' is True only when a contract is chosen and IsPSOpen returns False for it. The dialog's
    ''' VEKSЕL value replaces tbVEKSEL, and the ВБК note is rebuilt.
    ''' </summary>
    Private Sub btnPrimVBK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVEKSEL_Info.Click
        Dim SPR_CONFIRM_CLOSED As Boolean = False
        If Me.cmbUK.Text.Trim.Length > 0 Then
            SPR_CONFIRM_CLOSED = Not IsPSOpen(Me._resident_id, Me.cmbUK.Text.Trim)
        End If
        Dim f As New FrmSPR_CONFIRM_PRIM_VBK_VEKS(Me.tbVEKSEL.Text.Trim, SPR_CONFIRM_CLOSED)
        f.ShowDialog()
        ' The property name VEKSЕL is used exactly as spelled in FrmSPR_CONFIRM_PRIM_VBK_VEKS.
        Me.tbVEKSEL.Text = f.VEKSЕL.Trim
        f.Dispose()
        MakePrimVBK()
    End Sub
    Private Sub chkPR_PDT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_PDT.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbN_KOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_KOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbN_KOR_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbN_KOR.TextChanged
        ' FiltrInputNumber runs on each change of the correction number.
        FiltrInputNumber(Me.tbN_KOR)
    End Sub
    Private Sub tbSPR_GUID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSPR_GUID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbU_ISB_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbU_ISB_ID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbD_SPR_PREV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SPR_PREV.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbD_SPR_PREV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_PREV.LostFocus
        Dim newLen As Boolean = True
        FormatInputDate(Me.tbD_SPR_PREV, newLen)
    End Sub
    Private Sub tbD_SPR_PREV_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_SPR_PREV.TextChanged
        FiltrInputDate(Me.tbD_SPR_PREV)
    End Sub
    Private Sub btnKOR_info_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKOR_info.Click
        BCCAS.Message.Information("В графе 12 (""Признак корректировки"") строки СПД, содержащей скорректированные сведения, указывается дата заполнения СПД, ранее принятой банком УК, которая содержит сведения, подлежащие корректировке.", "Правило заполнения реквизита формы")
    End Sub
    ''' <summary>
    ''' The correction fields tbD_SPR_PREV, tbN_KOR and tbD_IZM_FOR_KOR are enabled or disabled
    ''' together. Disabling them also clears them, so unchecking chkKOR removes the correction data.
    ''' </summary>
    Private Sub KOREnabled(ByVal _enabled As Boolean)
        Me.tbD_SPR_PREV.Enabled = _enabled
        Me.tbN_KOR.Enabled = _enabled
        Me.tbD_IZM_FOR_KOR.Enabled = _enabled
        If _enabled = False Then
            Me.tbD_IZM_FOR_KOR.Text = ""
            Me.tbD_SPR_PREV.Text = ""
            Me.tbN_KOR.Text = ""
        End If
    End Sub
    Private Sub chkKOR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkKOR.CheckedChanged
        KOREnabled(chkKOR.Checked)
    End Sub
    Private Sub chkKOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkKOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub FillcmbUK()
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UK_SELECT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
        cmd.Parameters.AddWithValue("@INCLUDE_PS", 1)
        Dim exData As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If exData.Status <> 0 Then
            BCCAS.Message.Error("Ошибка чтения списка учтённых контрактов (договоров).", exData.Error, Me.Text)
            Exit Sub
        Else
            ' Items are cleared before binding. ValueMember and DisplayMember are set before
            ' DataSource, so binding uses the right columns. SelectedIndex -1 leaves no contract
            ' chosen after the list is loaded.
            Me.cmbUK.Items.Clear()
            Me.cmbUK.ValueMember = "PS_ID"
            Me.cmbUK.DisplayMember = "N_PS"
            Me.cmbUK.DataSource = exData.DT
            Me.cmbUK.SelectedIndex = -1
        End If
    End Sub
    Private Sub cmbUK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUK.SelectedIndexChanged
        ' When SelectedValue is Nothing, as with no selection, nothing is changed. Otherwise the
        ' contract drives everything below and is stored in _ps_id.
        If Not Me.cmbUK.SelectedValue Is Nothing Then
            Dim ps_id As Integer = Me.cmbUK.SelectedValue
            Dim sAction_Date As String = Me.cmbUK.Text

            ' The contract currencies are reloaded into both lists. The first currency is selected
            ' only when PSVALWRead returns 0.
            cmbVALK.Items.Clear()
            cmbNameVALK.Items.Clear()
            If PSVALWRead(Me._resident_id, ps_id, Me.cmbVALK, Me.cmbNameVALK) = 0 Then
                cmbVALK.SelectedIndex = 0
            End If

            ' The ВБК section field is shown only while editing, and only when the 20th character
            ' of the contract text is neither "5" nor "6". For example, while editing, "1" shows
            ' it and "5" hides it. When inserting it is always hidden.
            If Me._userOperation = Action.Edit AndAlso (sAction_Date.Substring(19, 1) <> "5" And sAction_Date.Substring(19, 1) <> "6") Then
                Me.lbPR_N_RAZDEL_VBK.Visible = True
                Me.tbPR_N_RAZDEL_VBK.Visible = True
            Else
                Me.lbPR_N_RAZDEL_VBK.Visible = False
                Me.tbPR_N_RAZDEL_VBK.Visible = False
            End If

            FillCmbKODD()
            ' A new certificate (insert with _spr_id 0) gets the number from ReadNextSPR_ID, or
            ' blank if it returns 0 or less, and the line number "1". Editing keeps the existing
            ' numbers.
            If (Me._userOperation = Action.Insert And Me._spr_id = 0) Then
                Dim sNumberSPR As Integer = ReadNextSPR_ID(Me._resident_id, ps_id)
                If sNumberSPR > 0 Then
                    Me.tbNumberSpravki.Text = sNumberSPR.ToString
                Else
                    Me.tbNumberSpravki.Text = ""
                End If
                Me.tbNPP.Text = "1"
            End If
            Me._ps_id = ps_id
            ' The interest-payment and non-return flags are available only for contracts whose
            ' 20th character is "5". For other contracts they are disabled and unchecked, and the
            ' unchecking rebuilds the ВБК note through their CheckedChanged handlers.
            If sAction_Date.Substring(19, 1) = "5" Then
                Me.chkPR_PROC_PLAT.Enabled = True
                Me.chkPR_NEVOZVR.Enabled = True
            Else
                Me.chkPR_PROC_PLAT.Enabled = False
                Me.chkPR_NEVOZVR.Enabled = False
                Me.chkPR_PROC_PLAT.Checked = False
                Me.chkPR_NEVOZVR.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds tbPRIM_VBK_Full by passing MakePRIM_VBK a snapshot of the form, with several values
    ''' reduced first. The section becomes "2" for "III.II" and "1" for anything else. tbPR_DU is
    ''' cut to its first character and tbPR1_DU to at most two characters, so "123" becomes "12" and
    ''' "7" stays "7". tbPR_265FZ is cut to its first two characters, or to empty when shorter than
    ''' two. Its four sums are passed only when tbPR_265FZ is non-empty.
    ''' </summary>
    Private Sub MakePrimVBK()
        Me.tbPRIM_VBK_Full.Text = MakePRIM_VBK(Me.cmbKODD.Text, _
                                                               Me.tbD_DOC.Text.Trim, _
                                                               If(Me.cmbUK.Text.Length > 0, Me.cmbUK.Text.Trim.Substring(19, 1), ""), _
                                                               If(Me.tbPR_N_RAZDEL_VBK.Text = "III.II", "2", "1"), _
                                                               Me.tbPRIM_VBK.Text.Trim, _
                                                               Me.chkPR_911.Checked, _
                                                               Me.chkPR_134.Checked, _
                                                               If(Me.tbPR_DU.Text.Length > 0, Me.tbPR_DU.Text.Substring(0, 1), ""), _
                                                               If(Me.tbPR1_DU.Text.Length > 0, Me.tbPR1_DU.Text.Substring(0, Math.Min(2, Me.tbPR1_DU.Text.Length)), ""), _
                                                               Me.tbVEKSEL.Text, _
                                                               Me.chkPR_PROC_PLAT.Checked, _
                                                               Me.chkPR_NEVOZVR.Checked, _
                                                               Me.cmbVALK.Text, _
                                                               If(Me.tbPR_265FZ.Text.Length > 1, Me.tbPR_265FZ.Text.Substring(0, 2), ""), _
                                                               If(Me.tbPR_265FZ.Text.Length > 0, Me.tbSUM1_265FZ.Text, ""), _
                                                               If(Me.tbPR_265FZ.Text.Length > 0, Me.tbSUM1_N_265FZ.Text, ""), _
                                                               If(Me.tbPR_265FZ.Text.Length > 0, Me.tbSUM2_265FZ.Text, ""), _
                                                               If(Me.tbPR_265FZ.Text.Length > 0, Me.tbSUM2_N_265FZ.Text, ""), _
                                                               Me.tbFTS_LETTER_NUMBER.Text.Trim, _
                                                               Me.tbFTS_LETTER_DATE.Text.Trim)
    End Sub
    Private Sub tbPRIM_VBK_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbPRIM_VBK.TextChanged
        ' Each edit of the short note rebuilds the full note, so tbPRIM_VBK_Full always follows
        ' tbPRIM_VBK.
        MakePrimVBK()
    End Sub
    Private Sub chkPR_NEVOZVR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_NEVOZVR.CheckedChanged
        MakePrimVBK()
    End Sub
    Private Sub chkPR_PROC_PLAT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_PROC_PLAT.CheckedChanged
        MakePrimVBK()
    End Sub
    Private Sub chkPR_NEVOZVR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_NEVOZVR.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub chkPR_PROC_PLAT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_PROC_PLAT.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub btnPrim_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrim_Info.Click
        ' The message lists the form values that feed the final ВБК note, which matches the inputs
        ' MakePrimVBK passes to MakePRIM_VBK.
        BCCAS.Message.Information("Итоговое примечание, отображаемое в ВБК, формируется на основании значений следующих реквизитов формы:" & vbCrLf & vbCrLf & _
                            "   - Примечание для ВБК;" & vbCrLf & _
                            "   - Информация о векселе;" & vbCrLf & _
                            "   - Оформление на основании 138-И пункта 9.1.1 / 181-И пункта 8.1.1;" & vbCrLf & _
                            "   - Оформление на основании 138-И пункта 13.4 / 181-И 11.3;" & vbCrLf & _
                            "   - Ввод на основании письма из ФТС России;" & vbCrLf & _
                            "   - Исполнение обязательств в счёт процентных платежей (признак «П»);" & vbCrLf & _
                            "   - Признак невозврата (признак «Ф»);" & vbCrLf & _
                            "   - Признак особенностей учёта информации по ДТ;" & vbCrLf & _
                            "   - Признак завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости;" & vbCrLf & _
                            "   - Информация о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 ст.2 265-ФЗ.", _
                            "Правило заполнения реквизита формы")
    End Sub
    Private Sub tbVEKSEL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbVEKSEL.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPRIM_VBK_Full_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_VBK_Full.KeyDown
        ' Enter in the read-only full-note box only moves focus forward in tab order, like the
        ' other fields.
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
End Class

''' <summary>
''' Settings form for the loads configured under the LOAD_SPR_CONFIRM tuner groups. On load it
''' builds a grid of logical checks through TunerLoad and fills the auto-fill date boxes from
''' globals. It then reads a delete-before-load flag from the database through the
''' TUNER_DATA_SELECT_BY_GROUP_NAME procedure. On save it writes the grid back through TunerLoad,
''' checks the dates and stores them in the same globals, and writes the flags through
''' VK.TUNER_DATA_SetValue. The grid fields are filled on load and reused on save, so saving relies
''' on the fill having run. Duplicate-control fields use the codes 0, 1 and 2: 0 means off, and the
''' shared nonzero code stands for the radio choice.
''' </summary>
Public Class FrmTunerSpr_ConfirmLoad
    ''' <summary>
    ''' These three fields and ts are passed to TunerLoad.FillParamControl on load and handed back
    ''' to TunerLoad.SaveParamControl on save, so they must stay paired with GridControl between the
    ''' two calls.
    ''' </summary>
    Private GridControlCount As Integer = 0
    Private ts As New DataGridTableStyle
    Private tsColumnsCount As Integer = 0

    ''' <summary>
    ''' Audit users can open the form, but only the save button is disabled; the inputs stay
    ''' editable. The tab pages are disposed before DefValueParam runs.
    ''' </summary>
    Private Sub FrmTunerSpr_ConfirmLoad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If BCCAS.Current.User.IsAUDIT = True Then btnSave.Enabled = False

        'вкладка Логический контроль
        ' Selecting the grid tab before TabNotVisible (index 0) is disposed makes the logical-control
        ' list the page the user sees first.
        Me.TabTuner.SelectedTab = TabControl
        TabNotVisible.Dispose()
        ' Disposing a TabPage takes it out of TabTuner and disposes the controls on it.
        ' btnSave_Click checks TabDouble.IsDisposed for this reason and skips SaveParamDouble once
        ' this page is gone.
        TabDouble.Dispose()

        'вкладка Прочее
        TabOther.Dispose()

        'Настройка параметров по умолчанию
        DefValueParam()

    End Sub

    ''' <summary>
    ''' Fills the grid from the LOAD_SPR_CONFIRM_CHECK group first, then the date boxes from
    ''' globals, then the Other flag from the database; each step reads its own source.
    ''' </summary>
    Private Sub DefValueParam()
        TunerLoad.FillParamControl(GridControl, GridControlCount, ts, tsColumnsCount, "Настройка загрузки СПД (ПД)", "LOAD_SPR_CONFIRM_CHECK")
        FillParamAutoFill() 'вкладка автоматического заполнения
        FillParamOther()
    End Sub

    Private Sub FillParamOther()
        Dim dsParam As New DataSet
        Dim i As Integer

        Try
            ' The query text is built by joining gBANK_ID into the string. Fill opens gConString
            ' itself if it is closed, and Finally closes it again, so the shared connection is
            ' left closed even when Fill throws.
            Dim sqlAdptr As New SqlClient.SqlDataAdapter("EXECUTE TUNER_DATA_SELECT_BY_GROUP_NAME  @BANK_ID                =  " + gBANK_ID.ToString + ",  @GROUP_NAME             = 'LOAD_SPR_CONFIRM_OTHER'", gConString)
            sqlAdptr.SelectCommand.CommandTimeout = gCommandTimeout
            sqlAdptr.Fill(dsParam)

            ' Only the row named LOAD_SPR_CONFIRM_OTHER_DELETE_SPR_BEFOR_LOAD counts. A P_VALUE of
            ' exactly "1" checks the box; anything else, including DBNull, which gives an empty
            ' string, clears it. If that row is missing the box keeps its designer state, and if
            ' it repeats, the last row wins.
            For i = 0 To dsParam.Tables(0).Rows.Count - 1
                If dsParam.Tables(0).Rows(i).Item("P_NAME").ToString = "LOAD_SPR_CONFIRM_OTHER_DELETE_SPR_BEFOR_LOAD" Then
                    If dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "1" Then
                        Me.chkDelSpr.Checked = True
                    Else
                        Me.chkDelSpr.Checked = False
                    End If
                End If
            Next

        Catch myException As Exception
            ' The error is shown and not rethrown, so the form still opens with whatever was set
            ' before the failure.
            MsgError("Ошибка при заполнении закладки ""Прочее""." + vbCrLf + myException.Message.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the LOAD_SPR_CONFIRM_DOUBLE group and sets one checkbox per field, then picks the
    ''' load/not-load radio button from the stored codes, the reverse of SaveParamDouble.
    ''' </summary>
    Private Sub FillParamDouble()
        Dim dsParam As New DataSet
        Dim i As Integer
        Dim all As Boolean = False
        Try
            Dim sqlAdptr As New SqlClient.SqlDataAdapter("EXECUTE TUNER_DATA_SELECT_BY_GROUP_NAME  @BANK_ID                =  " + gBANK_ID.ToString + ",  @GROUP_NAME             = 'LOAD_SPR_CONFIRM_DOUBLE'", gConString)
            sqlAdptr.SelectCommand.CommandTimeout = gCommandTimeout
            sqlAdptr.Fill(dsParam)

            For i = 0 To dsParam.Tables(0).Rows.Count - 1
                ' all is set by any row whose value is "2", whatever its P_NAME, because
                ' SaveParamDouble writes the same nonzero code to every checked field. Example:
                ' PS=2, KODOP=0, SUMP=2 gives all=True, with PS and SUMP checked and KODOP
                ' unchecked.
                If dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "2" Then
                    all = True
                End If

                ' Both "1" and "2" check the box, so the box only records whether the field takes
                ' part; the 1/2 difference goes to the radio buttons below. Setting Checked raises
                ' that box's CheckedChanged handler, which runs gbDoubleLoadEnabled during the
                ' loop.
                If dsParam.Tables(0).Rows(i).Item("P_NAME").ToString = "LOAD_OPLATA_DOUBLE_PS" Then
                    If dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "1" Or dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "2" Then
                        Me.chkViewMsgDoublePS.Checked = True
                    Else
                        Me.chkViewMsgDoublePS.Checked = False
                    End If
                End If
                If dsParam.Tables(0).Rows(i).Item("P_NAME").ToString = "LOAD_OPLATA_DOUBLE_DIRECTION" Then
                    If dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "1" Or dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "2" Then
                        Me.chkViewMsgDoubleDIRECTION.Checked = True
                    Else
                        Me.chkViewMsgDoubleDIRECTION.Checked = False
                    End If
                End If
                If dsParam.Tables(0).Rows(i).Item("P_NAME").ToString = "LOAD_OPLATA_DOUBLE_KODOP" Then
                    If dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "1" Or dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "2" Then
                        Me.chkViewMsgDoubleKODOP.Checked = True
                    Else
                        Me.chkViewMsgDoubleKODOP.Checked = False
                    End If
                End If
                If dsParam.Tables(0).Rows(i).Item("P_NAME").ToString = "LOAD_OPLATA_DOUBLE_VALP" Then
                    If dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "1" Or dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "2" Then
                        Me.chkViewMsgDoubleVALP.Checked = True
                    Else
                        Me.chkViewMsgDoubleVALP.Checked = False
                    End If
                End If
                If dsParam.Tables(0).Rows(i).Item("P_NAME").ToString = "LOAD_OPLATA_DOUBLE_SUMP" Then
                    If dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "1" Or dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "2" Then
                        Me.chkViewMsgDoubleSUMP.Checked = True
                    Else
                        Me.chkViewMsgDoubleSUMP.Checked = False
                    End If
                End If
                If dsParam.Tables(0).Rows(i).Item("P_NAME").ToString = "LOAD_OPLATA_DOUBLE_VALK" Then
                    If dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "1" Or dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "2" Then
                        Me.chkViewMsgDoubleVALK.Checked = True
                    Else
                        Me.chkViewMsgDoubleVALK.Checked = False
                    End If
                End If
                If dsParam.Tables(0).Rows(i).Item("P_NAME").ToString = "LOAD_OPLATA_DOUBLE_SUMK" Then
                    If dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "1" Or dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "2" Then
                        Me.chkViewMsgDoubleSUMK.Checked = True
                    Else
                        Me.chkViewMsgDoubleSUMK.Checked = False
                    End If
                End If
                If dsParam.Tables(0).Rows(i).Item("P_NAME").ToString = "LOAD_OPLATA_DOUBLE_D_REFER" Then
                    If dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "1" Or dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "2" Then
                        Me.chkViewMsgDoubleD_REFER.Checked = True
                    Else
                        Me.chkViewMsgDoubleD_REFER.Checked = False
                    End If
                End If
                If dsParam.Tables(0).Rows(i).Item("P_NAME").ToString = "LOAD_OPLATA_DOUBLE_VID_USLUG" Then
                    If dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "1" Or dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "2" Then
                        Me.chkViewMsgDoubleVID_USLUG.Checked = True
                    Else
                        Me.chkViewMsgDoubleVID_USLUG.Checked = False
                    End If
                End If
                If dsParam.Tables(0).Rows(i).Item("P_NAME").ToString = "LOAD_OPLATA_DOUBLE_KODS" Then
                    If dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "1" Or dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "2" Then
                        Me.chkViewMsgDoubleKODS.Checked = True
                    Else
                        Me.chkViewMsgDoubleKODS.Checked = False
                    End If
                End If
                If dsParam.Tables(0).Rows(i).Item("P_NAME").ToString = "LOAD_OPLATA_DOUBLE_N_REFER" Then
                    If dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "1" Or dsParam.Tables(0).Rows(i).Item("P_VALUE").ToString = "2" Then
                        Me.chkViewMsgDoubleN_REFER.Checked = True
                    Else
                        Me.chkViewMsgDoubleN_REFER.Checked = False
                    End If
                End If
            Next

            ' The radio choice is made only after all boxes are set. The final gbDoubleLoadEnabled
            ' call then disables the group and forces rbtnLoadDouble if no box ended up checked,
            ' whatever all was.
            If all Then
                Me.rbtnNotLoadDouble.Checked = True
            Else
                Me.rbtnLoadDouble.Checked = True
            End If
            gbDoubleLoadEnabled()
        Catch myException As Exception
            MsgError("Ошибка при заполнении списка логический проверок." + vbCrLf + myException.Message.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The load/not-load choice only matters when at least one of the eleven field boxes is
    ''' checked. With none checked the group is disabled and reset to rbtnLoadDouble, and
    ''' SaveParamDouble then writes "0" for every field anyway.
    ''' </summary>
    Private Sub gbDoubleLoadEnabled()
        If Me.chkViewMsgDoublePS.Checked Or Me.chkViewMsgDoubleDIRECTION.Checked Or Me.chkViewMsgDoubleKODOP.Checked Or _
           Me.chkViewMsgDoubleVALP.Checked Or Me.chkViewMsgDoubleSUMP.Checked Or Me.chkViewMsgDoubleVALK.Checked Or _
           Me.chkViewMsgDoubleSUMK.Checked Or Me.chkViewMsgDoubleD_REFER.Checked Or Me.chkViewMsgDoubleVID_USLUG.Checked Or _
           Me.chkViewMsgDoubleKODS.Checked Or Me.chkViewMsgDoubleN_REFER.Checked Then
            Me.gbDoubleLoad.Enabled = True
        Else
            Me.gbDoubleLoad.Enabled = False
            Me.rbtnLoadDouble.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the dates kept in globals by the last successful SaveParamAutoFill; no database read
    ''' is made here.
    ''' </summary>
    Private Sub FillParamAutoFill()
        tbD_PRED_BANK.Text = sD_PRED_BANK_SPR_CONFIRM
        tbD_ACCEPT.Text = sD_ACCEPT_SPR_CONFIRM
    End Sub

    ''' <summary>
    ''' The steps run one after another and do not depend on each other. The grid, the Other flag
    ''' and the duplicate flags (when their tab exists) are written even when SaveParamAutoFill
    ''' rejects a date; only the success message waits on the date checks.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        'Сохранение галочек в гриде
        TunerLoad.SaveParamControl(GridControlCount, GridControl, ts, tsColumnsCount)

        ' Сохранение параметров автоматического заполнения полей
        Dim SaveAutoFillP As Boolean = SaveParamAutoFill()

        'Сохранение Контроля на дублирование
        If Not TabDouble.IsDisposed Then SaveParamDouble()

        'Сохранение Прочего
        SaveParamOther()

        If SaveAutoFillP = True Then
            MsgBox("Настройки сохранены.", MsgBoxStyle.Information, Me.Text)
        End If

    End Sub
    ''' <summary>
    ''' Writes "1" or "0", matching the exact "1" test in FillParamOther, so the checkbox state
    ''' survives a save and reload.
    ''' </summary>
    Private Sub SaveParamOther()
        If Me.chkDelSpr.Checked = True Then
            VK.TUNER_DATA_SetValue("LOAD_SPR_CONFIRM_OTHER_DELETE_SPR_BEFOR_LOAD", "1")
        Else
            VK.TUNER_DATA_SetValue("LOAD_SPR_CONFIRM_OTHER_DELETE_SPR_BEFOR_LOAD", "0")
        End If
    End Sub

    Private Sub SaveParamDouble()
        ' p_ALL is the nonzero code written for every checked field: "1" when rbtnLoadDouble is
        ' selected, otherwise "2". Example: PS and VALK checked with rbtnNotLoadDouble writes PS=2
        ' and VALK=2, and "0" for the other nine; FillParamDouble reads that back as all=True with
        ' those two boxes checked.
        Dim p_ALL As String = "2"
        If Me.rbtnLoadDouble.Checked = True Then
            p_ALL = "1"
        End If
        If Me.chkViewMsgDoublePS.Checked = True Then
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_PS", p_ALL)
        Else
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_PS", "0")
        End If

        If Me.chkViewMsgDoubleDIRECTION.Checked = True Then
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_DIRECTION", p_ALL)
        Else
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_DIRECTION", "0")
        End If
        If Me.chkViewMsgDoubleKODOP.Checked = True Then
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_KODOP", p_ALL)
        Else
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_KODOP", "0")
        End If
        If Me.chkViewMsgDoubleVALP.Checked = True Then
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_VALP", p_ALL)
        Else
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_VALP", "0")
        End If
        If Me.chkViewMsgDoubleSUMP.Checked = True Then
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_SUMP", p_ALL)
        Else
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_SUMP", "0")
        End If
        If Me.chkViewMsgDoubleVALK.Checked = True Then
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_VALK", p_ALL)
        Else
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_VALK", "0")
        End If
        If Me.chkViewMsgDoubleSUMK.Checked = True Then
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_SUMK", p_ALL)
        Else
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_SUMK", "0")
        End If
        If Me.chkViewMsgDoubleD_REFER.Checked = True Then
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_D_REFER", p_ALL)
        Else
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_D_REFER", "0")
        End If
        If Me.chkViewMsgDoubleVID_USLUG.Checked = True Then
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_VID_USLUG", p_ALL)
        Else
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_VID_USLUG", "0")
        End If

        If Me.chkViewMsgDoubleKODS.Checked = True Then
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_KODS", p_ALL)
        Else
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_KODS", "0")
        End If

        If Me.chkViewMsgDoubleN_REFER.Checked = True Then
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_N_REFER", p_ALL)
        Else
            VK.TUNER_DATA_SetValue("LOAD_OPLATA_DOUBLE_N_REFER", "0")
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when both dates pass. Each Exit Function leaves the initial False in
    ''' place, after a beep, a message and focus on the box at fault.
    ''' </summary>
    Private Function SaveParamAutoFill() As Boolean
        SaveParamAutoFill = False

        ' An empty presentation date is allowed; a non-empty one is rejected when CompareDateGTNow
        ' returns False.
        If tbD_PRED_BANK.Text.Trim.Length > 0 AndAlso Not CompareDateGTNow(tbD_PRED_BANK.Text.Trim) Then
            Beep()
            MsgBox("Дата представления справки в Банк" + vbCrLf + "превышает текущую системную дату.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_PRED_BANK.Focus()
            Exit Function
        End If

        ' The global is updated before the accept-date checks, so the presentation date is kept
        ' even if the accept date is then rejected and the function returns False.
        sD_PRED_BANK_SPR_CONFIRM = tbD_PRED_BANK.Text.Trim

        ' A non-empty accept date requires a presentation date. It must also not be later than
        ' gBaseDate written as dd.MM.yyyy, and not earlier than the presentation date. Both
        ' comparisons use FormatDateForEqual on each side.
        If Len(tbD_ACCEPT.Text.Trim) > 0 Then
            If tbD_PRED_BANK.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Дата принятия справки заполняется в том случае, если заполнена Дата представления справки в Банк.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            End If
            If FormatDateForEqual(tbD_ACCEPT.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата принятия Банком Справки о подтверждающих документах превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_ACCEPT.Focus()
                Exit Function
            End If
            ' Both IIf calls fall back to tbD_PRED only when the presentation date is empty, which
            ' the check above has already ruled out at this point; IIf still reads both text
            ' boxes.
            If FormatDateForEqual(tbD_ACCEPT.Text.Trim) < FormatDateForEqual(IIf(tbD_PRED_BANK.Text.Trim.Length = 0, tbD_PRED.Text.Trim, tbD_PRED_BANK.Text.Trim)) Then
                Beep()
                MsgBox(IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "Дата Справки о подтверждающих документах в Банк", "Дата представления Справки о подтверждающих документах в Банк") & " превышает дату принятия Банком Справки о подтверждающих документах.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_ACCEPT.Focus()
                Exit Function
            End If
        End If

        ' An empty accept date is stored as empty, which clears the remembered value.
        sD_ACCEPT_SPR_CONFIRM = tbD_ACCEPT.Text.Trim
        SaveParamAutoFill = True

    End Function
    ''' <summary>
    ''' Each of the eleven field checkboxes has a handler like this one, so the group box follows
    ''' the boxes as the user toggles them.
    ''' </summary>
    Private Sub chkViewMsgDoublePS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewMsgDoublePS.CheckedChanged
        gbDoubleLoadEnabled()
    End Sub

    Private Sub chkViewMsgDoubleVALK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewMsgDoubleVALK.CheckedChanged
        gbDoubleLoadEnabled()
    End Sub

    Private Sub GridControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl.Click


        ' MousePosition is in screen coordinates; converting it to client coordinates lets HitTest
        ' report the clicked row and column. Row is negative for headers and empty space, so those
        ' clicks change nothing.
        Dim pt As Point = GridControl.PointToClient(Control.MousePosition)
        Dim hti As Windows.Forms.DataGrid.HitTestInfo = GridControl.HitTest(pt)

        If hti.Row >= 0 Then

            ' A click in column 0 or 1 toggles that cell at once, so one click flips the value
            ' without first entering edit mode.
            If hti.Column = 0 Then GridControl.Item(hti.Row, 0) = Not CBool(GridControl.Item(hti.Row, 0))

            If hti.Column = 1 Then GridControl.Item(hti.Row, 1) = Not CBool(GridControl.Item(hti.Row, 1))

            ' Column 1 can only be True while column 0 is True. Unchecking column 0 also clears
            ' column 1, and turning column 1 on in a row whose column 0 is False is undone at
            ' once. Example: True/True, then a click on column 0, gives False/False.
            If GridControl.Item(hti.Row, 0) = False Then GridControl.Item(hti.Row, 1) = False

        End If

    End Sub

    ''' <summary>
    ''' Keeps the whole current row highlighted whenever the current cell moves.
    ''' </summary>
    Private Sub GridControl_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl.CurrentCellChanged
        If GridControl.CurrentRowIndex >= 0 Then
            GridControl.Select(GridControl.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Repeats the row selection on every repaint so the highlight is not lost when the grid
    ''' redraws.
    ''' </summary>
    Private Sub GridControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridControl.Paint
        If GridControl.CurrentRowIndex >= 0 Then
            GridControl.Select(GridControl.CurrentRowIndex)
        End If
    End Sub

    Private Sub chkViewMsgDoubleDIRECTION_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewMsgDoubleDIRECTION.CheckedChanged
        gbDoubleLoadEnabled()
    End Sub

    Private Sub chkViewMsgDoubleKODOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewMsgDoubleKODOP.CheckedChanged
        gbDoubleLoadEnabled()
    End Sub

    Private Sub chkViewMsgDoubleVALP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewMsgDoubleVALP.CheckedChanged
        gbDoubleLoadEnabled()
    End Sub

    Private Sub chkViewMsgDoubleSUMP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewMsgDoubleSUMP.CheckedChanged
        gbDoubleLoadEnabled()
    End Sub

    Private Sub chkViewMsgDoubleSUMK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewMsgDoubleSUMK.CheckedChanged
        gbDoubleLoadEnabled()
    End Sub

    Private Sub chkViewMsgDoubleD_REFER_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewMsgDoubleD_REFER.CheckedChanged
        gbDoubleLoadEnabled()
    End Sub

    Private Sub chkViewMsgDoubleVID_USLUG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewMsgDoubleVID_USLUG.CheckedChanged
        gbDoubleLoadEnabled()
    End Sub

    Private Sub chkViewMsgDoubleKODS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewMsgDoubleKODS.CheckedChanged
        gbDoubleLoadEnabled()
    End Sub

    Private Sub chkViewMsgDoubleN_REFER_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewMsgDoubleN_REFER.CheckedChanged
        gbDoubleLoadEnabled()
    End Sub
    ''' <summary>
    ''' FiltrInputDate runs on each text change and FormatInputDate when the box loses focus;
    ''' tbD_ACCEPT below is wired to the same pair.
    ''' </summary>
    Private Sub tbD_PRED_BANK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.TextChanged
        FiltrInputDate(tbD_PRED_BANK)
    End Sub

    Private Sub tbD_PRED_BANK_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.LostFocus
        FormatInputDate(tbD_PRED_BANK, True)
    End Sub

    Private Sub tbD_ACCEPT_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.GotFocus
        ' Clears any selection when the box gets focus.
        Me.tbD_ACCEPT.SelectionLength = 0
    End Sub
    Private Sub tbD_ACCEPT_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbD_ACCEPT.KeyPress
        ' Marking Enter as handled stops the text box from processing the carriage-return
        ' character.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbD_ACCEPT_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.LostFocus
        FormatInputDate(tbD_ACCEPT, True)
    End Sub

    Private Sub tbD_ACCEPT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.TextChanged
        FiltrInputDate(tbD_ACCEPT)
    End Sub

End Class

' Collects filter values for a report and launches it either in a viewer window or straight to
' print. On load the group, currency and operation-kind lists are filled. Picking a group reloads
' the resident list, and picking a resident reloads the PS list; each of these lists starts with
' "< все >" at index 0, so the matching DataSet row is SelectedIndex - 1. On print, Check
' validates the inputs, FillSelectionFormula turns the selections into string fields, and those
' fields go to FrmReportViewer.Print_SPR_CONFIRM_OTCHET, where an empty string means no filter.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class FrmOTCHET_SPR_CONFIRM

    'Хранят только справочники.
    Dim DS_Residents As DataSet = New DataSet
    Dim DS_Groups As DataSet = New DataSet
    Dim DS_PS As DataSet = New DataSet
    'Параметры запуска отчета.
    Dim pGROUP_ID As String = ""
    Dim pRESIDENT_ID As String = ""
    Dim pPS_ID As String = ""
    Dim pKODD As String = ""
    Dim pD_PRED_S As String = ""
    Dim pD_PRED_PO As String = ""
    Dim pVALP As String = ""

    ''' <summary>
    ''' Order matters here: setting cmbGroups.SelectedIndex = 0 fires
    ''' cmbGroups_SelectedIndexChanged, which runs FillResidents, and that in turn resets the PS
    ''' list through the resident handler.
    ''' </summary>
    Private Sub FrmOTCHET_SPR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iRes As Integer
        'группы
        cmbGroups.Items.Clear()
        DS_Groups.Clear()

        cmbGroups.Items.Add("< все >")
        iRes = Read_Groups(cmbGroups, DS_Groups)
        cmbGroups.SelectedIndex = 0

        cmbKVALK.Items.Clear()
        iRes = VALWRead(cmbKVALK)
        ' If the currency list fails to load, the method stops before the PS and operation-kind
        ' lists are prepared and before labels are made bold.
        If iRes <> 0 Then Exit Sub

        ' -1 leaves the currency empty, which FillSelectionFormula treats as no currency filter.
        cmbKVALK.SelectedIndex = -1

        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

        cmbKODOP.Items.Clear()
        cmbKODOP.Items.Add("< все >")
        iRes = Read_CONFIRM_DOC(cmbKODOP)
        ' On failure the operation-kind list is emptied completely, including its "< все >" entry.
        If iRes <> 0 Then
            cmbKODOP.Items.Clear()
            Exit Sub
        End If
        cmbKODOP.SelectedIndex = 0
        'изменение шрифтом полужирный
        SetLabelsBold(Me)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' When Check fails it has already shown a message and moved focus, so nothing else
        ' happens.
        If Check() = False Then
        Else
            FillSelectionFormula()
            ' The first argument is 0 when the view option is chosen and a viewer window has been
            ' opened; otherwise it is 1.
            If RadioBtnView.Checked = True Then
                Dim repView As FrmReportViewer = New FrmReportViewer
                repView.Text = "Список справок о подтверждающих документах"
                repView.Show()
                FrmReportViewer.Print_SPR_CONFIRM_OTCHET(0, pGROUP_ID, pRESIDENT_ID, pPS_ID, pKODD, pD_PRED_S, pD_PRED_PO, pVALP)
            Else
                FrmReportViewer.Print_SPR_CONFIRM_OTCHET(1, pGROUP_ID, pRESIDENT_ID, pPS_ID, pKODD, pD_PRED_S, pD_PRED_PO, pVALP)
            End If
        End If
    End Sub

    Private Sub FillSelectionFormula()

        ' Values are cleared so that filters from an earlier print cannot carry over into this
        ' one.
        pGROUP_ID = ""
        pRESIDENT_ID = ""
        pPS_ID = ""
        pKODD = ""
        pD_PRED_S = ""
        pD_PRED_PO = ""
        pVALP = ""

        ' A specific resident takes precedence over the group: pGROUP_ID is filled only when the
        ' resident is "< все >". For example, with group index 2 and resident "< все >", GROUP_ID
        ' comes from DS_Groups row 1. Empty resident text sets neither value, but Check rejects
        ' that case first.
        If Not cmbResidents.Text.Trim.Length = 0 Then
            If Not cmbResidents.Text = "< все >" Then
                pRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            ElseIf Not cmbGroups.Text = "< все >" Then
                pGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString.Trim
            End If
        End If
        'счета
        If cmbPS.SelectedIndex > 0 Then
            ' Index 0 ("< все >") and -1 (an empty list) both leave pPS_ID empty.
            pPS_ID = Trim(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID"))
        End If
        'вид операции
        If cmbKODOP.SelectedIndex > 0 Then
            ' The operation kind is passed as its displayed text, not as an ID.
            pKODD = cmbKODOP.Text.Trim
        End If

        'дата создания
        If txtDZAP_C.Text.Trim.Length > 0 Then
            ' Dates are passed as text in whatever form FormatInputDate left in the box.
            pD_PRED_S = txtDZAP_C.Text.Trim
        End If
        If txtDZAP_PO.Text.Trim.Length > 0 Then
            pD_PRED_PO = txtDZAP_PO.Text.Trim
        End If
        'код валюты
        If Len(cmbKVALK.Text.Trim) > 0 Then
            ' Check has already required a non-empty code to match a list item exactly.
            pVALP = cmbKVALK.Text.Trim
        End If

    End Sub

    ''' <summary>
    ''' The rules are tested in order and stop at the first one that fails, so only one message is
    ''' shown and focus goes to that control; the result is True only when no rule fails.
    ''' </summary>
    Private Function Check() As Boolean
        With Me
            Check = True
            'проверки
            If Len(Trim(cmbResidents.Text)) = 0 Then
                Beep()
                MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Text)
                cmbResidents.Focus()
                Check = False
            ElseIf Len(Trim(cmbKVALK.Text)) <> 0 AndAlso cmbKVALK.FindStringExact(Trim(cmbKVALK.Text)) < 0 Then
                Beep()
                MsgBox("Код валюты отсутствует в справочнике.", MsgBoxStyle.Exclamation, Text)
                cmbKVALK.Focus()
                Check = False

                'проверка даты - начальное заполнение
            ElseIf Len(txtDZAP_C.Text.Trim) <> 0 And Len(txtDZAP_PO.Text.Trim) <> 0 AndAlso FormatDateForEqual(txtDZAP_C.Text) > FormatDateForEqual(txtDZAP_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                txtDZAP_C.Focus()
                Check = False
            ElseIf Len(cmbKODOP.Text.Trim) <> 0 AndAlso cmbKODOP.FindStringExact(cmbKODOP.Text.Trim) < 0 Then
                Beep()
                MsgBox("Код вида операции отсутствует в справочнике.", MsgBoxStyle.Exclamation, Text)
                cmbKODOP.Focus()
                Check = False

            End If

        End With
    End Function


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim iRes As Integer
        ' Index 0 ("< все >") or -1 resets the PS list to just "< все >".
        If cmbResidents.SelectedIndex > 0 Then

            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0

            ' A RESIDENT_ID of zero or less, or a failed read, empties the PS list completely;
            ' SelectedIndex then stays -1 and no PS filter is sent.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                iRes = Read_PS_By_Resident2(cmbPS, DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")), 0)
            Else
                cmbPS.Items.Clear()
                Exit Sub
            End If

            If iRes = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                cmbPS.Items.Clear()
                Exit Sub
            End If
        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmbKVALK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALK.SelectedIndexChanged
        Dim iRes As Integer
        Dim txt As String = ""
        ' Shows the currency name next to the code, or clears it if the lookup fails.
        iRes = VALW_GetName(Trim(cmbKVALK.Text), txt)
        If iRes = 0 Then
            txtNameV.Text = txt
        Else
            txtNameV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Runs after the user leaves the box: a non-empty unknown code shows a message and returns
    ''' focus. Check repeats the test with FindStringExact when printing.
    ''' </summary>
    Private Sub cmbKVALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALK.Validated
        Dim iRes As Integer
        Dim txt As String = ""
        If Len(cmbKVALK.Text.Trim) <> 0 Then
            iRes = VALW_GetName(Trim(cmbKVALK.Text), txt)
            If iRes = 0 Then
                txtNameV.Text = txt
            Else
                txtNameV.Text = ""
                MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation, Text)
                cmbKVALK.Focus()
            End If
        End If
    End Sub

    Private Sub cmbKVALK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALK.LostFocus
        ' Clears the name when the code has been erased by typing, a case in which
        ' SelectedIndexChanged may not fire.
        If Len(cmbKVALK.Text.Trim) = 0 Then txtNameV.Text = ""
    End Sub

    ''' <summary>
    ''' Groups are reset first so that FillResidents rebuilds the resident list before its index is
    ''' reset.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        cmbGroups.SelectedIndex = 0
        cmbResidents.SelectedIndex = 0
        cmbPS.SelectedIndex = 0
        txtDZAP_C.Text = ""
        txtDZAP_PO.Text = ""
        cmbKVALK.Text = ""
        txtNameV.Text = ""
        RadioBtnView.Checked = True
        cmbKODOP.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Each change is filtered through FiltrInputDate, and the text is reformatted by
    ''' FormatInputDate on leaving the box; the same pattern is used for the end date below.
    ''' </summary>
    Private Sub txtDZAP_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDZAP_C.TextChanged
        FiltrInputDate(txtDZAP_C)
    End Sub

    Private Sub txtDZAP_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDZAP_C.LostFocus
        FormatInputDate(txtDZAP_C, True)
    End Sub

    Private Sub txtDZAP_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDZAP_PO.TextChanged
        FiltrInputDate(txtDZAP_PO)
    End Sub

    Private Sub txtDZAP_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDZAP_PO.LostFocus
        FormatInputDate(txtDZAP_PO, True)
    End Sub

    Private Sub cmbKODOP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.Validated
        If Len(cmbKODOP.Text.Trim) <> 0 Then
            If cmbKODOP.FindStringExact(cmbKODOP.Text.Trim) < 0 Then
                Beep()
                MsgBox("Код вида операции отсутствует в справочнике.", MsgBoxStyle.Exclamation, Text)
                cmbKODOP.Focus()
                Exit Sub
            End If
        Else
            ' A blank operation kind becomes "< все >" so that the exact-match test in Check finds
            ' it.
            cmbKODOP.Text = "< все >"
        End If
    End Sub

    Private Sub cmbKODOP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.LostFocus
        If Len(cmbKODOP.Text.Trim) = 0 Then cmbKODOP.Text = "< все >"
        If Len(cmbKODOP.Text.Trim) <> 0 Then
            ' Keeps SelectedIndex in step with typed text, because FillSelectionFormula reads the
            ' index; text that matches no item gives -1 and so no filter.
            cmbKODOP.SelectedIndex = cmbKODOP.FindStringExact(cmbKODOP.Text.Trim)
        End If
    End Sub

    Private Sub FrmOTCHET_SPR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks Enter key characters as handled so they get no further default processing.
        If e.KeyChar = Chr(Keys.Enter) Then e.Handled = True
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter moves focus forward through the tab order, wrapping past the last control; the
            ' same pattern is used in the key handlers below.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbAccountsOrPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' This handler and cmbKODOP_KeyDown both handle cmbKODOP.KeyDown; each moves focus forward
    ''' from the same sender.
    ''' </summary>
    Private Sub cmbNaprav_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODOP.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub txtDZAP_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDZAP_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub txtDZAP_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDZAP_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub cmbKVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKVALK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub txtNameV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNameV.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub cmbKODOP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODOP.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter on either radio button sends focus back to the group list, the start of the filter
    ''' chain.
    ''' </summary>
    Private Sub RadioBtnView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnView.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbGroups.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrint.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbGroups.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnMonth_DZAP_C_Click(sender As Object, e As EventArgs) Handles btnMonth_DZAP_C.Click
        Dim FrmM As FrmMonth
        ' The month picker is modal; an empty sDate keeps the current text. Assigning Text fires
        ' TextChanged and therefore FiltrInputDate.
        FrmM = New FrmMonth(txtDZAP_C.Text.Trim, False)
        FrmM.ShowDialog()
        txtDZAP_C.Text = IIf(FrmM.sDate.Trim.Length > 0, FrmM.sDate.Trim, txtDZAP_C.Text)
    End Sub

    Private Sub btnMonth_DZAP_PO_Click(sender As Object, e As EventArgs) Handles btnMonth_DZAP_PO.Click
        Dim FrmM As FrmMonth
        FrmM = New FrmMonth(txtDZAP_PO.Text.Trim, False)
        FrmM.ShowDialog()
        txtDZAP_PO.Text = IIf(FrmM.sDate.Trim.Length > 0, FrmM.sDate.Trim, txtDZAP_PO.Text)
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub

    ''' <summary>
    ''' The local pGROUP_ID hides the form field of the same name; -1 is passed when the group is
    ''' "&lt; все &gt;" or none is selected. For example, group index 3 reads GROUP_ID from row 2.
    ''' </summary>
    Private Sub FillResidents()
        Dim iRes As Integer
        Dim pGROUP_ID As Integer = -1
        If cmbGroups.SelectedIndex > 0 Then
            pGROUP_ID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID"))
        End If
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")

        ' The DataSet is cleared together with the combo box so that row positions line up with
        ' the new items.
        DS_Residents.Clear()
        iRes = Read_Residents(cmbResidents, DS_Residents, True, pGROUP_ID)
        ' On failure the resident list is empty and searching is disabled, and Check will then
        ' refuse to print.
        If iRes <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
            Exit Sub
        End If
        ' Selecting index 0 fires cmbResidents_SelectedIndexChanged, which resets the PS list.
        cmbResidents.SelectedIndex = 0
        btnFindResident.Enabled = True
    End Sub

    Private Sub btnFindG_Click(sender As Object, e As EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub RadioBtnPrint_CheckedChanged(sender As Object, e As EventArgs) Handles RadioBtnPrint.CheckedChanged

    End Sub
End Class

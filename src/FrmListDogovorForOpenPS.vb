''' <summary>
''' Builds a contract report filtered by client, group, calculation date and an optional
''' contract-date range, sending it to the screen or the printer. Load fills the groups combo, and
''' setting its index makes FillResidents refill the clients combo. So the client list always
''' follows the chosen group. In both combos item 0 is "&lt; все &gt;", so a selected item n maps to
''' row n-1 of the matching DataSet. btnPrint_Click runs Check, derives the filters from the combos
''' and date boxes, and passes them to FrmReportViewer.Print_DOGOVOR_FOR_UK.
''' </summary>
Public Class FrmListDogovorForOpenPS

    Private DS_Residents As New DataSet
    Public Shared DBEG As String = ""
    Public Shared DEND As String = ""
    Public Shared Check_RESIDENT_ID As Integer = 0
    Public Shared Check_N_PS As String = ""

    Private DS_PS As New DataSet
    Private DS_Groups As New DataSet

    Private Sub FrmListDogovorForOpenPS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        tbDATE_CALC.Text = Format(gBaseDate, "dd.MM.yyyy")

        '...проверка необходимости обновления справочника курсов валют
        Dim strDate As String = LastLoadValuta()
        ' An empty string from LastLoadValuta means no rates were ever loaded, so the label turns
        ' red and warns that the report will be unreliable.
        If strDate.Trim.Length > 0 Then
            lbValutaLoad.Text = "Внимание! При расчете используется справочник курсов валют. Последнее обновление справочника производилось: " & strDate
        Else
            lbValutaLoad.ForeColor = Color.Red
            lbValutaLoad.Text = "Внимание! Справочник курсов валют пуст. Данные отчета будут недостоверные."
        End If

        Dim iAns As Integer

        cmbGroups.Items.Clear()
        DS_Groups.Clear()

        ' "< все >" is added before Read_Groups so it stays at index 0 and group rows start at
        ' index 1.
        cmbGroups.Items.Add("< все >")
        iAns = Read_Groups(cmbGroups, DS_Groups)
        ' Moving from no selection to index 0 raises SelectedIndexChanged, which fills
        ' cmbResidents for all groups.
        cmbGroups.SelectedIndex = 0

        SetLabelsBold(Me)

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim iSelect As Integer

        If Check() Then

            Dim strRESIDENT_ID As String = ""
            Dim strGROUP_ID As String = ""

            ' Only one filter is passed on. A specific client sends only its RESIDENT_ID and
            ' ignores the group. The group is used only when the client is "< все >". If both are
            ' "< все >", both IDs stay empty.
            If cmbResidents.Text.Trim.Length <> 0 Then

                If cmbResidents.Text <> "< все >" Then

                    ' The minus 1 skips the "< все >" entry. For example, combo item 3 reads row 2
                    ' of DS_Residents.
                    strRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim

                Else

                    If cmbGroups.Text <> "< все >" Then

                        strGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString.Trim

                    End If
                End If
            End If

            Dim DATE_CALC As Date
            DATE_CALC = FormatDateForCrystalReports(tbDATE_CALC.Text.Trim)

            Dim strDKONTR_C As String = ""
            Dim strDKONTR_PO As String = ""

            If txtDKONTR_C.Text.Trim.Length <> 0 Then
                strDKONTR_C = txtDKONTR_C.Text.Trim
            End If
            If txtDKONTR_PO.Text.Trim.Length <> 0 Then
                strDKONTR_PO = txtDKONTR_PO.Text.Trim
            End If

            ' For screen output, a viewer window is opened before the print call. For the printer,
            ' no window is created.
            If RadioBtnPrintWindow.Checked Then
                iSelect = 0 'На экран
                Dim frmPrint As New FrmReportViewer
                frmPrint.Text = Me.Text
                frmPrint.Show()
            Else
                iSelect = 1 'На принтер
            End If

            FrmReportViewer.Print_DOGOVOR_FOR_UK(iSelect, strRESIDENT_ID, strGROUP_ID, DATE_CALC, strDKONTR_C, strDKONTR_PO)

        End If

    End Sub

    ''' <summary>
    ''' Returns False after warning and focusing the first invalid field. Checks run in order:
    ''' client, calculation date, then the contract-date range.
    ''' </summary>
    Private Function Check() As Boolean

        Check = False

        ' Text is empty when FillResidents cleared the combo after Read_Residents failed.
        If cmbResidents.Text.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Exit Function
        End If

        If tbDATE_CALC.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите дату, по состоянию на которую выполняется расчет.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_CALC.Focus()
            Exit Function
        End If


        ' The order is checked only when both bounds are filled, so one open bound is allowed.
        ' Equal dates pass, for example 01.02.2020 to 01.02.2020.
        If txtDKONTR_C.Text.Trim.Length <> 0 And txtDKONTR_PO.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(txtDKONTR_C.Text) > FormatDateForEqual(txtDKONTR_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                txtDKONTR_C.Focus()
                Exit Function
            End If
        End If

        Check = True

    End Function

    Private Sub tbDATE_CALC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_CALC.TextChanged
        ' Filters characters as they are typed, and LostFocus reformats the finished text.
        FiltrInputDate(tbDATE_CALC)
    End Sub
    Private Sub tbDATE_CALC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_CALC.LostFocus
        FormatInputDate(tbDATE_CALC, True)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmListDogovorForOpenPS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking Enter as handled in KeyPress stops it from acting as a character, while the
        ' KeyDown handlers below move focus.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub tbBEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_CALC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the client combo jumps straight to the calculation date instead of the next
            ' control in tab order.
            tbDATE_CALC.Focus()
        End If
    End Sub


    Private Sub txtDKONTR_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDKONTR_C.TextChanged
        FiltrInputDate(txtDKONTR_C)
    End Sub
    Private Sub txtDKONTR_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDKONTR_C.LostFocus
        FormatInputDate(txtDKONTR_C, True)
    End Sub
    Private Sub txtDKONTR_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDKONTR_PO.TextChanged
        FiltrInputDate(txtDKONTR_PO)
    End Sub
    Private Sub txtDKONTR_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDKONTR_PO.LostFocus
        FormatInputDate(txtDKONTR_PO, True)
    End Sub
    Private Sub txtDKONTR_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDKONTR_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub txtDKONTR_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDKONTR_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the range end returns focus to the groups combo.
            cmbGroups.Focus()
        End If
    End Sub


    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        ' Each change of group rebuilds the client list, so a client picked earlier is reset to "<
        ' все >".
        FillResidents()
    End Sub

    Private Sub FillResidents()
        Dim iGROUP_ID As Integer
        Dim iAns As Integer

        ' -1 is passed to Read_Residents when "< все >" (index 0) or nothing is selected.
        iGROUP_ID = -1
        If cmbGroups.SelectedIndex > 0 Then
            iGROUP_ID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID"))
        End If

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        iAns = Read_Residents(cmbResidents, DS_Residents, True, iGROUP_ID)
        ' On a nonzero result the list is cleared, removing "< все >" too. Check then rejects
        ' printing because cmbResidents.Text is empty.
        If iAns <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
        Else
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        End If
    End Sub
    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        ' Unlike the client search, the group search is called with both flags False and no table
        ' name.
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

End Class

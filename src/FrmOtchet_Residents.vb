''' <summary>
''' Lets the user pick bank clients from a checklist, narrowed by group and shown by full or short
''' name, add optional filters, save the picks and open a clients report in a viewer window or send
''' it to the printer. Load fills the group, country and type lists, and changing the group or the
''' name mode calls FillResidents, which reloads the checklist and re-checks the clients saved
''' earlier under "OTCHET_RESIDENTS_FULL" or "OTCHET_RESIDENTS_SHORT". On print, Check validates the
''' input, the saved picks for that key are deleted, the current picks are written back, and Print
''' passes the filter fields as strings to FrmReportViewer. Checklist item i and DS_Residents row i
''' must describe the same client, because picks are saved and restored by position.
''' </summary>
Public Class FrmOTCHET_RESIDENTS

    ''' <summary>
    ''' Rows line up with cmbTYPE items shifted by one, because item 0 is a blank entry; Print reads
    ''' row SelectedIndex - 1.
    ''' </summary>
    Dim DS_TypeResidents As New DataSet
    ''' <summary>
    ''' Row i holds the client shown as checklist item i; filled together with chkListResidents by
    ''' VK.Read_Residents.
    ''' </summary>
    Dim DS_Residents As New DataSet
    ''' <summary>
    ''' Rows line up with cmbGroups items shifted by one, because item 0 is the "&lt; все &gt;"
    ''' entry.
    ''' </summary>
    Dim DS_Groups As New DataSet

    Private Sub FrmOTCHET_RESIDENTS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabOTCHET.SelectedTab = TabResidents
        ' Removes this tab page from the form for good.
        TabNotVisible.Dispose()
        ' --- Группы Клиентов Банка -----
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        ' Goes in before the groups are read, so every group sits one position after its DS_Groups
        ' row.
        cmbGroups.Items.Add("< все >")
        VK.Read_Groups(cmbGroups, DS_Groups)
        ' Raises cmbGroups_SelectedIndexChanged when the index actually changes, which fills the
        ' client list.
        cmbGroups.SelectedIndex = 0
        ' --- наименования типа клиента
        rbtnFullN.Checked = True
        '
        CmbCountry.Items.Clear()
        ' A return of 0 counts as success; the type list and SetLabelsBold run only if the country
        ' codes loaded.
        If VK.KODSRead(CmbCountry) = 0 Then
            CmbCountry.SelectedIndex = -1
            tbCountry.Text = ""
            '
            cmbTYPE.Items.Clear()
            ' Blank first item lets the user choose no type; it is why type rows are read at
            ' SelectedIndex - 1.
            cmbTYPE.Items.Add("")
            If VK.TYPES_RESIDENTSRead(cmbTYPE, DS_TypeResidents) = 0 Then
                cmbTYPE.SelectedIndex = -1
                SetLabelsBold(Me)
            End If
        End If
    End Sub

    Private Sub FillResidents(ByVal PR_Full As Boolean)
        ' Stays -1 when "< все >" (index 0) is chosen; for example, index 3 reads GROUP_ID from
        ' DS_Groups row 2.
        Dim GroupID As Integer = -1
        '
        chkListResidents.Sorted = False
        If cmbGroups.SelectedIndex > 0 Then
            GroupID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID"))
        End If
        '
        chkListResidents.Items.Clear()
        DS_Residents.Clear()
        ' On a 0 result the list buttons are enabled and earlier picks restored; on any other
        ' result the list is emptied and the buttons disabled.
        If VK.Read_Residents(chkListResidents, DS_Residents, PR_Full, GroupID) = 0 Then
            btnSelectAllR.Enabled = True
            btnUnSelectAllR.Enabled = True
            btnFindR.Enabled = True
            '
            ResidentsChecked(PR_Full)
        Else
            chkListResidents.Items.Clear()
            btnSelectAllR.Enabled = False
            btnUnSelectAllR.Enabled = False
            btnFindR.Enabled = False
        End If
    End Sub
    Private Sub ResidentsChecked(ByVal PR_Full As Boolean)
        Dim AR_Resident() As String = Nothing
        Dim Cnt As Integer
        Dim i As Integer
        ' The suffix picks a separate saved pick list for each name mode.
        Dim cPR As String = IIf(PR_Full, "FULL", "SHORT")
        VK.ReadTunerReports(AR_Resident, "OTCHET_RESIDENTS_" & cPR)
        ' Each saved ID is matched to the first row with the same RESIDENT_ID, and the item at
        ' that row's index is checked; for example, saved "17" found in row 4 checks item 4. IDs
        ' not in the current list are skipped.
        For Cnt = 0 To AR_Resident.Length - 1
            For i = 0 To DS_Residents.Tables(0).Rows.Count - 1
                If AR_Resident(Cnt) = DS_Residents.Tables(0).Rows(i).Item("RESIDENT_ID").ToString Then
                    chkListResidents.SetItemChecked(i, True)
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim PR_Full As Boolean = IIf(rbtnFullN.Checked, True, False)
        Dim cPR_Full As String = IIf(PR_Full, "FULL", "SHORT")
        ' Order matters: validate, clear the old saved picks for this key, and only if that delete
        ' returns True save the new picks and print.
        If Check() Then
            If VK.TunerReportsDelete("OTCHET_RESIDENTS_" & cPR_Full) Then
                Call ResidentsCheckedSave(PR_Full)
                Call Print("OTCHET_RESIDENTS_" & cPR_Full)
            End If
        End If
    End Sub
    Private Sub Print(ByVal NameRep As String)
        Dim cINN As String = ""
        Dim cKPP As String = ""
        Dim cOGRN As String = ""
        Dim cPR_REZ As String = ""
        Dim [cTYPE] As String = ""
        Dim cCOUNTRY As String = ""
        Dim cTelex As String = ""
        Dim cGroup As String = ""
        '
        If tbINN.Text.Trim.Length > 0 Then
            cINN = tbINN.Text.Trim
        End If
        If tbKPP.Text.Trim.Length > 0 Then
            cKPP = tbKPP.Text.Trim
        End If
        If tbOGRN.Text.Trim.Length > 0 Then
            cOGRN = tbOGRN.Text.Trim
        End If
        '
        If CmbCountry.Text.Trim.Length > 0 Then
            cCOUNTRY = CmbCountry.Text.Trim
        End If
        '
        If cmbPR_REZ.Text.Trim.Length > 0 Then
            If cmbPR_REZ.SelectedIndex = 1 Then
                cPR_REZ = "N"
            ElseIf cmbPR_REZ.SelectedIndex = 2 Then
                cPR_REZ = "R"
            End If
        End If
        '
        If cmbTYPE.Text.Trim.Length > 0 Then
            ' SelectedIndex - 1 skips the blank item; for example, index 3 reads TYPE from
            ' DS_TypeResidents row 2.
            [cTYPE] = Trim(DS_TypeResidents.Tables(0).Rows(cmbTYPE.SelectedIndex - 1).Item("TYPE"))
        End If
        '
        If tbTELEX.Text.Trim.Length > 0 Then
            cTelex = tbTELEX.Text.Trim
        End If
        '
        If cmbGroups.SelectedIndex > 0 Then
            cGroup = cmbGroups.Text.Trim
        End If

        ' The first argument is 0 for the window output and 1 for the printer output; the same key
        ' names both the saved picks and the report.
        If rbtnPrintWindow.Checked = True Then
            Dim f As New FrmReportViewer
            f.Text = "Список Клиентов Банка"
            f.Show()
            FrmReportViewer.Print_RESIDENTS_REPORT(0, NameRep, cINN, cKPP, cOGRN, cCOUNTRY, cPR_REZ, [cTYPE], cTelex, cGroup)
        End If
        If rbtnPrintPrinter.Checked = True Then
            FrmReportViewer.Print_RESIDENTS_REPORT(1, NameRep, cINN, cKPP, cOGRN, cCOUNTRY, cPR_REZ, [cTYPE], cTelex, cGroup)
        End If
    End Sub
    ''' <summary>
    ''' Returns False on the first failed rule, after switching to the tab holding the bad control
    ''' and focusing it.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False
        If chkListResidents.CheckedItems.Count = 0 Then
            Beep()
            TabOTCHET.SelectedTab = TabResidents
            MsgBox("Не указаны Клиенты Банка.", MsgBoxStyle.Exclamation, Me.Text)
            chkListResidents.Focus()
            Exit Function
        End If
        '
        If CmbCountry.Text.Trim.Length > 0 Then
            If CmbCountry.FindStringExact(CmbCountry.Text.Trim) < 0 Then
                Beep()
                TabOTCHET.SelectedTab = TabDop
                MsgBox("Код страны регистрации отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
                CmbCountry.Focus()
                Exit Function
            End If
        End If
        '
        Check = True
    End Function
    Private Sub ResidentsCheckedSave(ByVal PR_Full As Boolean)
        Dim Cnt As Integer
        Dim cPR As String = IIf(PR_Full, "FULL", "SHORT")
        ' Item index Cnt takes the ID from DS_Residents row Cnt; "NULL" strings go in for the two
        ' other values.
        For Cnt = 0 To chkListResidents.Items.Count - 1
            If chkListResidents.GetItemChecked(Cnt) = True Then
                VK.TunerReportsInsert(DS_Residents.Tables(0).Rows(Cnt).Item("RESIDENT_ID").ToString, "OTCHET_RESIDENTS_" & cPR, "NULL", "NULL")
            End If
        Next
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' May reload the checklist through cmbGroups_SelectedIndexChanged; the uncheck on the next
        ' line then runs on the list as loaded. The name mode and the saved picks are left as they
        ' are.
        cmbGroups.SelectedIndex = 0
        VK.ChkLstBoxUnSelectAll(chkListResidents)
        rbtnPrintWindow.Checked = True
        tbINN.Text = ""
        tbKPP.Text = ""
        tbOGRN.Text = ""
        CmbCountry.Text = ""
        tbCountry.Text = ""
        cmbPR_REZ.SelectedIndex = -1
        cmbTYPE.SelectedIndex = -1
        tbTELEX.Text = ""
    End Sub
    '======= Реквизиты ======
    Private Sub TbINN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbINN.GotFocus
        ' Clears the selection on entry so the first key typed does not replace the existing text.
        tbINN.SelectionLength = 0
    End Sub
    Private Sub tbINN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbINN.KeyDown
        ' Enter moves focus forward to the next tab stop, wrapping at the end, and is marked
        ' handled.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbINN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        ' Every change goes through FiltrInputNumber; tbOGRN below uses FiltrInputNumberAndSlesh
        ' instead.
        Call FiltrInputNumber(tbINN)
    End Sub
    Private Sub tbKPP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKPP.GotFocus
        tbKPP.SelectionLength = 0
    End Sub
    Private Sub tbKPP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKPP.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbKPP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKPP.TextChanged
        Call FiltrInputNumber(tbKPP)
    End Sub
    Private Sub tbOGRN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOGRN.GotFocus
        tbOGRN.SelectionLength = 0
    End Sub
    Private Sub tbOGRN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbOGRN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbOGRN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOGRN.TextChanged
        Call FiltrInputNumberAndSlesh(tbOGRN)
    End Sub
    '=========
    Private Sub CmbCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCountry.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)

        End If
    End Sub
    Private Sub CmbCountry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbCountry.KeyPress
        ' Marks the Enter character as handled so the combo box does not process it itself.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub
    Private Sub CmbCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectedIndexChanged
        Dim Name As String = ""
        Dim Code As String = CmbCountry.Text.Trim
        ' A 0 result fills in the country name for the code; any other result clears it.
        If VK.OKSMT_GetName(Code, Name, False) = 0 Then
            tbCountry.Text = Name
        Else
            tbCountry.Text = ""
        End If
    End Sub
    Private Sub CmbCountry_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCountry.Validated
        If CmbCountry.Text.Trim.Length > 0 Then
            ' Lines SelectedIndex up with the typed text; a change raises SelectedIndexChanged,
            ' which fills tbCountry.
            CmbCountry.SelectedIndex = CmbCountry.FindStringExact(CmbCountry.Text.Trim)
            ' With no exact match the user is told, focus goes back, and both the selection and
            ' the name are cleared.
            If CmbCountry.SelectedIndex < 0 Then
                MsgError("Код страны регистрации отсутствует в справочнике.", "Сообщение")
                CmbCountry.Focus()
                CmbCountry.SelectedIndex = -1
                tbCountry.Text = ""
            End If
        Else
            CmbCountry.SelectedIndex = -1
            tbCountry.Text = ""
        End If
    End Sub

    Private Sub cmbPR_REZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPR_REZ.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub cmbPR_REZ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPR_REZ.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub
    Private Sub cmbTYPE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTYPE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub cmbTYPE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTYPE.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub
    Private Sub tbTELEX_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbTELEX.GotFocus
        tbTELEX.SelectionLength = 0
    End Sub
    Private Sub tbTELEX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTELEX.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the last field goes back to tbINN, so Enter keeps cycling through the
            ' detail fields.
            tbINN.Focus()
        End If
    End Sub


    '----- Наименование
    Private Sub rbtnFullN_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnFullN.CheckedChanged
        ' Runs each time this button's state changes, whether checked or unchecked, and always
        ' passes True.
        Call FillResidents(True)
    End Sub
    Private Sub rbtnShortN_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnShortN.CheckedChanged
        Call FillResidents(False)
    End Sub
    Private Sub btnSelectAllR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAllR.Click
        VK.ChkLstBoxSelectAll(chkListResidents)
    End Sub
    Private Sub btnUnSelectAllR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAllR.Click
        VK.ChkLstBoxUnSelectAll(chkListResidents)
    End Sub
    Private Sub btnFindR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindR.Click
        ' Searches the client checklist through FindInCmb, passing "RESIDENT" and the two True
        ' flags.
        FindInCmb(chkListResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        ' Reloads the clients for the new group in the current name mode; picks are restored from
        ' the saved list, not kept from the previous list.
        Call FillResidents(IIf(rbtnFullN.Checked, True, False))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        ' Handles btnFindG and searches the group combo box through FindInCmb.
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

End Class

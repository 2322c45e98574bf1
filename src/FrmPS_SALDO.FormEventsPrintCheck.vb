' Drives a form that collects filters for a settlement balance report on registered contracts and
' sends them to a window, a printer or a spreadsheet export. Load restores the customer checks
' saved under the key "PS_SALDO", fills the group and currency lists, and sets the as-of date to
' the base date. The print button runs Check first, then replaces the saved checks with the
' current ones, and only then builds the report. Print reads every filter control into strings,
' leaving empty text as "", and passes them to FrmReportViewer.Print_UK_SALDO. The remaining
' handlers move focus on Enter, clean up date input and look up currency names.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class FrmPS_SALDO
    Inherits System.Windows.Forms.Form
#Region "Form Events"
    ''' <summary>
    ''' Runs once when the form opens and sets up every list before any saved state is applied, so
    ''' the order of steps matters.
    ''' </summary>
    Private Sub FrmPS_SALDO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        TabList.SelectedTab = TabResidents
        ' The tab is disposed rather than hidden, so it stays out of the TabList from here on.
        TabNotVisible.Dispose()
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        ' The "all" entry is added before Read_Groups appends the real groups, so index 0 always
        ' means no group filter; btnClear_Click relies on this when it resets to index 0.
        cmbGroups.Items.Add("< все >")
        Read_Groups(cmbGroups, DS_Groups)
        cmbGroups.SelectedIndex = 0
        ' Sorting stays off because ResidentsChecked and ResidentsCheckedSave both treat list item
        ' j as row j of DS_Residents.Tables(0); sorting would reorder the items and break that
        ' match.
        chkListResidents.Sorted = False
        ' Must run after the resident list is filled, since it checks items by index.
        Call ResidentsChecked()
        ' The as-of date field starts at the global base date in day.month.year form;
        ' btnClear_Click restores the same value.
        tbDSOST.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
        cmbKVALK.Items.Clear()
        ' Only when VALWRead returns 0 is the currency selection cleared and the form's labels
        ' made bold.
        If VALWRead(cmbKVALK) = 0 Then
            cmbKVALK.SelectedIndex = -1
            SetLabelsBold(Me)
        End If
    End Sub

    ''' <summary>
    ''' Re-checks the customers saved by an earlier print run. For each saved ID it scans the
    ''' dataset rows, checks the list item at the same index as the first matching row, and then
    ''' goes on to the next ID. IDs with no match are ignored, so a customer removed since the last
    ''' run just drops out.
    ''' </summary>
    Private Sub ResidentsChecked()
        Dim sRESIDENTS() As String = Nothing
        ReadTunerReports(sRESIDENTS, "PS_SALDO")
        For i As Integer = 0 To sRESIDENTS.Length - 1
            For j As Integer = 0 To DS_Residents.Tables(0).Rows.Count - 1
                ' The comparison is plain string equality on RESIDENT_ID, so IDs must be stored in
                ' exactly the form ToString produces.
                If sRESIDENTS(i) = DS_Residents.Tables(0).Rows(j)("RESIDENT_ID").ToString Then
                    chkListResidents.SetItemChecked(j, True)
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Writes one settings row under "PS_SALDO" for each checked item, keyed by the RESIDENT_ID of
    ''' the dataset row at the same index. It appends rows, so the old rows are deleted first in
    ''' btnPrint_Click.
    ''' </summary>
    Private Sub ResidentsCheckedSave()
        For i As Integer = 0 To chkListResidents.Items.Count - 1
            If chkListResidents.GetItemChecked(i) Then
                TunerReportsInsert(DS_Residents.Tables(0).Rows(i).Item("RESIDENT_ID").ToString, "PS_SALDO", "NULL", "NULL")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Order: validate, clear the saved checks, save the current checks, then produce output. If
    ''' Check fails, nothing changes. If the delete fails, neither the saved selection nor the
    ''' report is produced.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Not Check() Then Exit Sub
        If Not TunerReportsDelete("PS_SALDO") Then Exit Sub
        ' Saving happens before output, so the selection is remembered even if the report itself
        ' fails later.
        Call ResidentsCheckedSave()
        ' The Excel radio button goes to SaldoToExcel. Every other output choice goes to Print,
        ' which handles the window and printer options.
        If rbtnPrintExcel.Checked Then
            Call SaldoToExcel()
        Else
            Call Print()
        End If
    End Sub

    ''' <summary>
    ''' Turns the form's filter controls into the string parameters of Print_UK_SALDO. A blank field
    ''' stays "", so the report gets an empty bound rather than whitespace.
    ''' </summary>
    Private Sub Print()
        Dim sN_PS_С As String = ""
        Dim sN_PS_ПО As String = ""
        Dim sD_PS_С As String = ""
        Dim sD_PS_ПО As String = ""
        Dim sD_PRED_С As String = ""
        Dim sD_PRED_ПО As String = ""
        Dim sD_KONTR_С As String = ""
        Dim sD_KONTR_ПО As String = ""
        Dim sD_END_С As String = ""
        Dim sD_END_ПО As String = ""
        Dim sD_PS_MOD_С As String = ""
        Dim sD_PS_MOD_ПО As String = ""
        Dim sD_DPRE_PEREOF_С As String = ""
        Dim sD_PREDPER_OF_PO As String = ""
        Dim sD_Close_С As String = ""
        Dim sD_Close_ПО As String = ""
        Dim sKValK As String = ""
        Dim sVID_KONTR_1 As String = ""
        Dim sVID_KONTR_2 As String = ""
        Dim sVID_KONTR_3 As String = ""
        Dim sVID_KONTR_4 As String = ""
        Dim sVID_KONTR_9 As String = ""
        Dim sDSOST As String = ""
        ' Defaults before the radio buttons are read: balance type "0" and contract status "1".
        Dim sTypeGRBSS As String = "0"
        Dim sGRBSS As String = "1"
        ' Each range field is trimmed. Because Check has already run, any non-empty number or date
        ' pair here is in order.
        If tbN_PS_C.Text.Trim.Length > 0 Then
            sN_PS_С = tbN_PS_C.Text.Trim
        End If
        If tbN_PS_PO.Text.Trim.Length > 0 Then
            sN_PS_ПО = tbN_PS_PO.Text.Trim
        End If
        If tbD_PS_C.Text.Trim.Length > 0 Then
            sD_PS_С = tbD_PS_C.Text.Trim
        End If
        If tbD_PS_PO.Text.Trim.Length > 0 Then
            sD_PS_ПО = tbD_PS_PO.Text.Trim
        End If
        If tbD_PRED_C.Text.Trim.Length > 0 Then
            sD_PRED_С = tbD_PRED_C.Text.Trim
        End If
        If tbD_PRED_PO.Text.Trim.Length > 0 Then
            sD_PRED_ПО = tbD_PRED_PO.Text.Trim
        End If
        If tbDKONTR_C.Text.Trim.Length > 0 Then
            sD_KONTR_С = tbDKONTR_C.Text.Trim
        End If
        If tbDKONTR_PO.Text.Trim.Length > 0 Then
            sD_KONTR_ПО = tbDKONTR_PO.Text.Trim
        End If
        If tbDEND_C.Text.Trim.Length > 0 Then
            sD_END_С = tbDEND_C.Text.Trim
        End If
        If tbDEND_PO.Text.Trim.Length > 0 Then
            sD_END_ПО = tbDEND_PO.Text.Trim
        End If
        If tbD_PS_MOD_C.Text.Trim.Length > 0 Then
            sD_PS_MOD_С = tbD_PS_MOD_C.Text.Trim
        End If
        If tbD_PS_MOD_PO.Text.Trim.Length > 0 Then
            sD_PS_MOD_ПО = tbD_PS_MOD_PO.Text.Trim
        End If
        If tbD_DPRED_PEREOF_C.Text.Trim.Length > 0 Then
            sD_DPRE_PEREOF_С = tbD_DPRED_PEREOF_C.Text.Trim
        End If
        If tbD_PRED_PEREOF_PO.Text.Trim.Length > 0 Then
            sD_PREDPER_OF_PO = tbD_PRED_PEREOF_PO.Text.Trim
        End If
        If tbD_CLOSE_C.Text.Trim.Length > 0 Then
            sD_Close_С = tbD_CLOSE_C.Text.Trim
        End If
        If tbD_CLOSE_PO.Text.Trim.Length > 0 Then
            sD_Close_ПО = tbD_CLOSE_PO.Text.Trim
        End If
        If cmbKVALK.Text.Trim.Length > 0 Then
            sKValK = cmbKVALK.Text.Trim
        End If
        ' Each contract-kind flag is "1" when checked and "" otherwise. Check makes sure at least
        ' one of them is "1".
        If chkVID_KONTR_1.Checked Then sVID_KONTR_1 = "1"
        If chkVID_KONTR_2.Checked Then sVID_KONTR_2 = "1"
        If chkVID_KONTR_3.Checked Then sVID_KONTR_3 = "1"
        If chkVID_KONTR_4.Checked Then sVID_KONTR_4 = "1"
        If chkVID_KONTR_9.Checked Then sVID_KONTR_9 = "1"
        If tbDSOST.Text.Trim.Length > 0 Then
            sDSOST = tbDSOST.Text.Trim
        End If
        ' Balance filter codes: all 0, null 1, positive 2, negative 3, non-null 4. Example: with
        ' rbtnOtr chosen, sTypeGRBSS becomes "3".
        If rbtnAll.Checked Then sTypeGRBSS = "0"
        If rbtnNull.Checked Then sTypeGRBSS = "1"
        If rbtnPol.Checked Then sTypeGRBSS = "2"
        If rbtnOtr.Checked Then sTypeGRBSS = "3"
        If rbtnNotNull.Checked Then sTypeGRBSS = "4"
        ' Contract status codes: open 1, closed 2, all 0. Example: rbtnAllPS sends "0", while the
        ' closed option sends "2".
        If rbtnOpenPS.Checked Then sGRBSS = "1"
        If rbtnClosePS.Checked Then sGRBSS = "2"
        If rbtnAllPS.Checked Then sGRBSS = "0"
        ' Only the window and printer options are handled here. If neither is checked, Print ends
        ' without output.
        If rbtnPrintWindow.Checked Then
            ' The viewer is shown before the report is produced and gets the report title as its
            ' caption.
            Dim frm As New FrmReportViewer With {
                .Text = "Сальдо расчётов по учтённым контрактам"
            }
            frm.Show()
            ' The argument is 0 in the window branch and 1 in the printer branch; the other
            ' arguments are the same in both calls.
            FrmReportViewer.Print_UK_SALDO(0, sN_PS_С, sN_PS_ПО, sD_PS_С, sD_PS_ПО, sD_PRED_С, sD_PRED_ПО, sD_KONTR_С,
            sD_KONTR_ПО,
            sD_END_С, sD_END_ПО, sD_PS_MOD_С, sD_PS_MOD_ПО, sD_DPRE_PEREOF_С,
            sD_PREDPER_OF_PO, sD_Close_С, sD_Close_ПО, sKValK, sVID_KONTR_1, sVID_KONTR_2, sVID_KONTR_3, sVID_KONTR_4,
            sVID_KONTR_9, sDSOST, sTypeGRBSS, sGRBSS)
        End If

        If rbtnPrintPrinter.Checked Then
            Call FrmReportViewer.Print_UK_SALDO(1, sN_PS_С, sN_PS_ПО, sD_PS_С, sD_PS_ПО, sD_PRED_С, sD_PRED_ПО, sD_KONTR_С,
                                                sD_KONTR_ПО,
                                                sD_END_С, sD_END_ПО, sD_PS_MOD_С, sD_PS_MOD_ПО, sD_DPRE_PEREOF_С,
                                                sD_PREDPER_OF_PO, sD_Close_С, sD_Close_ПО, sKValK, sVID_KONTR_1, sVID_KONTR_2,
                                                sVID_KONTR_3, sVID_KONTR_4,
                                                sVID_KONTR_9, sDSOST, sTypeGRBSS, sGRBSS)
        End If

    End Sub

    ''' <summary>
    ''' Checks the filters in a fixed order and stops at the first failure. It beeps, brings up the
    ''' right tab, shows a warning, focuses the offending control and returns False. Only when every
    ''' check passes does it reach the final assignment and return True.
    ''' </summary>
    Private Function Check() As Boolean
        ' The result is False from the start, so each Exit Function below returns False.
        Check = False
        ' At least one customer must be checked. Otherwise ResidentsCheckedSave would save nothing
        ' and the report would have no customers.
        If chkListResidents.CheckedItems.Count = 0 Then
            Beep()
            TabList.SelectedTab = TabResidents
            MsgBox("Укажите Клиентов Банка.", MsgBoxStyle.Exclamation, Me.Text)
            chkListResidents.Focus()
            Exit Function
        End If
        If Not chkVID_KONTR_1.Checked AndAlso Not chkVID_KONTR_2.Checked AndAlso Not chkVID_KONTR_3.Checked _
                        AndAlso Not chkVID_KONTR_4.Checked AndAlso Not chkVID_KONTR_9.Checked Then
            Beep()
            TabList.SelectedTab = TabPS
            MsgBox("Укажите вид контракта.", MsgBoxStyle.Exclamation, Me.Text)
            chkVID_KONTR_1.Focus()
            Exit Function
        End If
        ' A non-empty contract number bound must have at least 8 characters after trimming.
        ' Example: "1234567" is rejected, while "12345678" goes on to the format check.
        If Not tbN_PS_C.Text.Trim.Length = 0 Then
            If tbN_PS_C.Text.Trim.Length < 8 Then
                Beep()
                TabList.SelectedTab = TabPS
                MsgBox("Укажите 8 разрядов в № УК.", MsgBoxStyle.Exclamation, Me.Text)
                tbN_PS_C.Focus()
                Exit Function
            End If
        End If
        If Not tbN_PS_PO.Text.Trim.Length = 0 Then
            If tbN_PS_PO.Text.Trim.Length < 8 Then
                Beep()
                TabList.SelectedTab = TabPS
                MsgBox("Укажите 8 разрядов в № УК.", MsgBoxStyle.Exclamation, Me.Text)
                tbN_PS_PO.Focus()
                Exit Function
            End If
        End If
        Dim sMsg As String = ""
        If tbN_PS_C.Text.Trim.Length > 0 Then
            ' The helper fills sMsg with the reason for a failure, and that text becomes the
            ' warning.
            If Not Check_Format_PS_by_Part(tbN_PS_C.Text, "N_PS", sMsg) Then
                Beep()
                TabList.SelectedTab = TabPS
                MsgBox(sMsg & ".", MsgBoxStyle.Exclamation, Me.Text)
                tbN_PS_C.Focus()
                Exit Function
            End If
        End If
        If tbN_PS_PO.Text.Trim.Length > 0 Then
            If Not Check_Format_PS_by_Part(tbN_PS_PO.Text, "N_PS", sMsg) Then
                Beep()
                TabList.SelectedTab = TabPS
                MsgBox(sMsg & ".", MsgBoxStyle.Exclamation, Me.Text)
                tbN_PS_PO.Focus()
                Exit Function
            End If
        End If
        ' Both bounds are compared as integers. Example: "00000010" as the lower bound against
        ' "00000002" gives 10 > 2, which is rejected. If either value does not convert, the
        ' exception is swallowed and no range check is made.
        If tbN_PS_C.Text.Trim.Length > 0 And tbN_PS_PO.Text.Trim.Length > 0 Then
            Try
                If Convert.ToInt32(tbN_PS_C.Text) > Convert.ToInt32(tbN_PS_PO.Text) Then
                    Beep()
                    TabList.SelectedTab = TabPS
                    MsgBox("Неверный диапазон номеров УК (1-8 разряд).", MsgBoxStyle.Exclamation, Me.Text)
                    tbN_PS_C.Focus()
                    Exit Function
                End If
            Catch ex As Exception
            End Try
        End If
        ' Typed currency text must match a list item exactly. FindStringExact returns -1 for any
        ' other text, which blocks printing. An empty field means no currency filter.
        If cmbKVALK.Text.Trim.Length <> 0 Then
            If cmbKVALK.FindStringExact(cmbKVALK.Text.Trim) < 0 Then
                Beep()
                TabList.SelectedTab = TabPS
                MsgBox("Код валюты отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
                cmbKVALK.Focus()
                Exit Function
            End If
        End If
        ' Each date pair is checked only when both ends are filled, so a one-sided range is
        ' allowed. The values are compared as strings, which relies on FormatDateForEqual
        ' returning text whose order follows date order.
        If tbD_PS_C.Text.Trim.Length <> 0 And tbD_PS_PO.Text.Trim.Length <> 0 Then
            Dim dValueFrom As String = FormatDateForEqual(tbD_PS_C.Text)
            Dim dValuePo As String = FormatDateForEqual(tbD_PS_PO.Text)
            If dValueFrom > dValuePo Then
                Beep()
                TabList.SelectedTab = TabPS
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PS_C.Focus()
                Exit Function
            End If
        End If
        If tbD_PRED_C.Text.Trim.Length <> 0 And tbD_PRED_PO.Text.Trim.Length <> 0 Then
            Dim dValueFrom As String = FormatDateForEqual(tbD_PRED_C.Text)
            Dim dValuePo As String = FormatDateForEqual(tbD_PRED_PO.Text)
            If dValueFrom > dValuePo Then
                Beep()
                TabList.SelectedTab = TabPS
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PRED_C.Focus()
                Exit Function
            End If
        End If
        If tbDKONTR_C.Text.Trim.Length <> 0 And tbDKONTR_PO.Text.Trim.Length <> 0 Then
            Dim dValueFrom As String = FormatDateForEqual(tbDKONTR_C.Text)
            Dim dValuePo As String = FormatDateForEqual(tbDKONTR_PO.Text)
            If dValueFrom > dValuePo Then
                Beep()
                TabList.SelectedTab = TabPS
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDKONTR_C.Focus()
                Exit Function
            End If
        End If
        If tbDEND_C.Text.Trim.Length <> 0 And tbDEND_PO.Text.Trim.Length <> 0 Then
            Dim dValueFrom As String = FormatDateForEqual(tbDEND_C.Text)
            Dim dValuePo As String = FormatDateForEqual(tbDEND_PO.Text)
            If dValueFrom > dValuePo Then
                Beep()
                TabList.SelectedTab = TabPS
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDEND_C.Focus()
                Exit Function
            End If
        End If
        If tbD_PS_MOD_C.Text.Trim.Length <> 0 And tbD_PS_MOD_PO.Text.Trim.Length <> 0 Then
            Dim dValueFrom As String = FormatDateForEqual(tbD_PS_MOD_C.Text)
            Dim dValuePo As String = FormatDateForEqual(tbD_PS_MOD_PO.Text)
            If dValueFrom > dValuePo Then
                Beep()
                TabList.SelectedTab = TabPS
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PS_MOD_C.Focus()
                Exit Function
            End If
        End If
        ' The same pairing rule applies to the overdue-date fields, whose "from" and "to" box
        ' names are spelled differently.
        If tbD_DPRED_PEREOF_C.Text.Trim.Length <> 0 And tbD_PRED_PEREOF_PO.Text.Trim.Length <> 0 Then
            Dim dValueFrom As String = FormatDateForEqual(tbD_DPRED_PEREOF_C.Text)
            Dim dValuePo As String = FormatDateForEqual(tbD_PRED_PEREOF_PO.Text)
            If dValueFrom > dValuePo Then
                Beep()
                TabList.SelectedTab = TabPS
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_DPRED_PEREOF_C.Focus()
                Exit Function
            End If
        End If
        If tbD_CLOSE_C.Text.Trim.Length <> 0 And tbD_CLOSE_PO.Text.Trim.Length <> 0 Then
            Dim dValueFrom As String = FormatDateForEqual(tbD_CLOSE_C.Text)
            Dim dValuePo As String = FormatDateForEqual(tbD_CLOSE_PO.Text)
            If dValueFrom > dValuePo Then
                Beep()
                TabList.SelectedTab = TabPS
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_CLOSE_C.Focus()
                Exit Function
            End If
        End If
        ' The as-of date is the only required field. Unlike the other checks, it does not switch
        ' tabs before warning.
        If tbDSOST.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует дата по состоянию на.", MsgBoxStyle.Exclamation, Me.Text)
            tbDSOST.Focus()
            Exit Function
        End If
        ' Reached only when every check has passed.
        Check = True
    End Function

    ''' <summary>
    ''' Resets the filters to their defaults: all groups, all contract kinds, no ranges, no
    ''' currency, open contracts, window output, all balances, and the base as-of date. The customer
    ''' checks are left as they are.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Index 0 is the "all" entry added in the Load handler.
        cmbGroups.SelectedIndex = 0
        chkVID_KONTR_1.Checked = True
        chkVID_KONTR_2.Checked = True
        chkVID_KONTR_3.Checked = True
        chkVID_KONTR_4.Checked = True
        chkVID_KONTR_9.Checked = True
        tbN_PS_C.Text = ""
        tbN_PS_PO.Text = ""
        tbD_PS_C.Text = ""
        tbD_PS_PO.Text = ""
        tbDKONTR_C.Text = ""
        tbDKONTR_PO.Text = ""
        tbDEND_C.Text = ""
        tbDEND_PO.Text = ""
        tbD_PS_MOD_C.Text = ""
        tbD_PS_MOD_PO.Text = ""
        tbD_DPRED_PEREOF_C.Text = ""
        tbD_PRED_PEREOF_PO.Text = ""
        tbD_CLOSE_C.Text = ""
        tbD_CLOSE_PO.Text = ""
        tbD_PRED_C.Text = ""
        tbD_PRED_PO.Text = ""
        cmbKVALK.Text = ""
        tbNameV.Text = ""
        rbtnOpenPS.Checked = True
        rbtnPrintWindow.Checked = True
        rbtnAll.Checked = True
        ' Same base-date format as in the Load handler.
        tbDSOST.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
    End Sub

    ''' <summary>
    ''' Runs when the currency field is left. A known code shows its name in tbNameV. An unknown
    ''' code clears the name, warns, and puts focus back on the field. Blank or whitespace-only text
    ''' is skipped.
    ''' </summary>
    Private Sub cmbKVALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALK.Validated
        Dim sBSSNAME As String = ""
        If cmbKVALK.Text.TrimStart.Length > 0 Then
            ' A return value of 0 from VALW_GetName means the code was found and sBSSNAME holds
            ' its name.
            If VALW_GetName(cmbKVALK.Text.Trim, sBSSNAME) = 0 Then
                tbNameV.Text = sBSSNAME
            Else
                tbNameV.Text = ""
                TabList.SelectedTab = TabPS
                MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation, Me.Text)
                cmbKVALK.Focus()
            End If
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks the Enter character handled, so the form does no further processing of it as a key
    ''' press.
    ''' </summary>
    Private Sub FrmPS_SALDO_KeyPress(sender As Object, e As KeyPressEventArgs) _
    Handles Me.KeyPress
        'KeyAscii = 13 = Enter
        If CStr(e.KeyChar) = Chr(13) Then e.Handled = True
    End Sub

    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles _
        btnFindResident.Click
        ' Searches the customer check list for text the user enters. The search logic is in
        ' FindInCmb.
        FindInCmb(chkListResidents, True, True, "RESIDENT", Nothing)
    End Sub

    ''' <summary>
    ''' Keeps the currency name in step with each change of selection. Unlike the Validated handler,
    ''' it clears the name silently when the lookup fails.
    ''' </summary>
    Private Sub cmbKVALK_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
        cmbKVALK.SelectedIndexChanged
        Dim sVal_Name As String = ""
        If VALW_GetName(cmbKVALK.Text.Trim, sVal_Name) = 0 Then
            tbNameV.Text = sVal_Name
        Else
            tbNameV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Clears any name left from an earlier code once the currency field has been emptied.
    ''' </summary>
    Private Sub cmbKVALK_LostFocus(sender As Object, e As EventArgs) Handles _
        cmbKVALK.LostFocus
        If cmbKVALK.Text.Trim.Length = 0 Then tbNameV.Text = ""
    End Sub

    Private Sub btnSelectAllSPR_Click(sender As Object, e As EventArgs) Handles _
        btnSelectAllSPR.Click
        ' Selects all customers. Like any manual check, this is saved only when a print run passes
        ' Check.
        ChkLstBoxSelectAll(chkListResidents)
    End Sub

    Private Sub btnUnSelectAllSPR_Click(sender As Object, e As EventArgs) Handles _
        btnUnSelectAllSPR.Click
        ChkLstBoxUnSelectAll(chkListResidents)
    End Sub

    ''' <summary>
    ''' In each KeyDown handler that calls SelectNextControl, Enter acts like Tab: it moves forward
    ''' through tab stops, including nested controls, and wraps around at the end.
    ''' </summary>
    Private Sub rbtnNotNull_KeyDown(sender As Object, e As KeyEventArgs) Handles _
        rbtnNotNull.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Filters each edit of the as-of date as it is typed; FormatInputDate then normalises it when
    ''' focus leaves.
    ''' </summary>
    Private Sub txtDSOST_TextChanged(sender As Object, e As EventArgs) Handles tbDSOST.TextChanged
        FiltrInputDate(tbDSOST)
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the field, so the value Check sees has already been formatted.
    ''' </summary>
    Private Sub txtDSOST_LostFocus(sender As Object, e As EventArgs) Handles tbDSOST.LostFocus
        FormatInputDate(tbDSOST, True)
    End Sub

    Private Sub txtDSOST_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDSOST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The balance-type radio buttons share the same Enter-as-Tab behaviour.
    ''' </summary>
    Private Sub RadiobtnAll_KeyDown(sender As Object, e As KeyEventArgs) Handles rbtnAll.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadiobtnNul_KeyDown(sender As Object, e As KeyEventArgs) Handles rbtnNull.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadiobtnOtr_KeyDown(sender As Object, e As KeyEventArgs) Handles rbtnOtr.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadiobtnPol_KeyDown(sender As Object, e As KeyEventArgs) Handles rbtnPol.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter on an output-mode option jumps straight to the as-of date instead of the next tab
    ''' stop.
    ''' </summary>
    Private Sub RadioBtnPrintWindow_KeyDown(sender As Object, e As KeyEventArgs) _
        Handles rbtnPrintWindow.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDSOST.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrintPrinter_KeyDown(sender As Object, e As KeyEventArgs) _
        Handles rbtnPrintPrinter.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDSOST.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The contract-kind check boxes move forward with Enter like the other fields.
    ''' </summary>
    Private Sub chkVID_KONTR_1_KeyDown(sender As Object, e As KeyEventArgs) Handles _
        chkVID_KONTR_1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkVID_KONTR_2_KeyDown(sender As Object, e As KeyEventArgs) Handles _
        chkVID_KONTR_2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkVID_KONTR_3_KeyDown(sender As Object, e As KeyEventArgs) Handles _
        chkVID_KONTR_3.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkVID_KONTR_4_KeyDown(sender As Object, e As KeyEventArgs) Handles _
        chkVID_KONTR_4.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkVID_KONTR_9_KeyDown(sender As Object, e As KeyEventArgs) Handles _
        chkVID_KONTR_9.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The number and date range boxes below all advance with Enter the same way.
    ''' </summary>
    Private Sub tbN_PS_C_KeyDown(sender As Object, e As KeyEventArgs) Handles _
        tbN_PS_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_PS_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_PS_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PS_C_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PS_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PS_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PS_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PRED_C_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PRED_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PRED_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PRED_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDKONTR_C_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDKONTR_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDKONTR_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDKONTR_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDEND_C_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDEND_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDEND_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDEND_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PS_MOD_C_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PS_MOD_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PS_MOD_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PS_MOD_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_DPRED_PEREOF_C_KeyDown(sender As Object, e As KeyEventArgs) _
        Handles tbD_DPRED_PEREOF_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PRED_PEREOF_PO_KeyDown(sender As Object, e As KeyEventArgs) _
        Handles tbD_PRED_PEREOF_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_CLOSE_C_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_CLOSE_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_CLOSE_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_CLOSE_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Leaving the currency combo with Enter also fires its LostFocus and Validated handlers, which
    ''' update the currency name.
    ''' </summary>
    Private Sub cmbKVALK_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbKVALK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbO_CLOSE_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter on a contract-status option jumps to the first contract-kind check box rather than the
    ''' next tab stop.
    ''' </summary>
    Private Sub rbtnOpenPS_KeyDown(sender As Object, e As KeyEventArgs) Handles rbtnOpenPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            chkVID_KONTR_1.Focus()
        End If
    End Sub

    Private Sub rbtnClosePS_KeyDown(sender As Object, e As KeyEventArgs) Handles rbtnClosePS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            chkVID_KONTR_1.Focus()
        End If
    End Sub

    Private Sub rbtnAllPS_KeyDown(sender As Object, e As KeyEventArgs) Handles rbtnAllPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            chkVID_KONTR_1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filters typed input in the contract date field, the same way as for the as-of date.
    ''' </summary>
    Private Sub tbD_PS_C_TextChanged(sender As Object, e As EventArgs) Handles tbD_PS_C.TextChanged
        FiltrInputDate(tbD_PS_C)
    End Sub

    ''' <summary>
    ''' Formats the lower contract date bound when focus leaves it, before Check compares it with
    ''' the upper bound.
    ''' </summary>
    Private Sub tbD_PS_C_LostFocus(sender As Object, e As EventArgs) Handles tbD_PS_C.LostFocus
        FormatInputDate(tbD_PS_C, True)
    End Sub

    Private Sub tbD_PS_PO_TextChanged(sender As Object, e As EventArgs) Handles tbD_PS_PO.TextChanged
        FiltrInputDate(tbD_PS_PO)
    End Sub

    ''' <summary>
    ''' Formats the upper bound in the same way, so both ends of the range are normalised when Check
    ''' compares them.
    ''' </summary>
    Private Sub tbD_PS_PO_LostFocus(sender As Object, e As EventArgs) Handles tbD_PS_PO.LostFocus
        FormatInputDate(tbD_PS_PO, True)
    End Sub

#End Region
End Class

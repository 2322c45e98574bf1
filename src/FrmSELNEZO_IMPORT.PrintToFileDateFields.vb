' Holds the parts of the import form that write selected certificate rows to files and that handle
' path, client and date input. The two print routines read tables from the shared DSXml dataset
' and pass each chosen row's IDs to a preview routine in "FILE" mode. Each date text box is wired
' the same way: typing runs Common.FiltrInputDate, leaving the box runs Common.FormatInputDate,
' and a month button opens FrmMonth to pick a value.
Imports System.IO
Imports ClosedXML.Excel
Imports BCCAS.Data

Partial Public Class FrmSELNEZO_IMPORT
    Inherits System.Windows.Forms.Form

    Private Sub PrintToFile_SPR_CONFIRM()
        Dim intI As Integer = 0

        ' The guard counts rows in U_SPR_CONFIRM, but the loop walks U_SPR_CONFIRM_ALL, so nothing
        ' is output while the first table is empty, whatever the second holds.
        If DSXml.Tables("U_SPR_CONFIRM").Rows.Count > 0 Then
            Me.Refresh()

            For intI = 0 To DSXml.Tables("U_SPR_CONFIRM_ALL").Rows.Count - 1
                ' When Flag_Check_List is False, every row is output; otherwise only rows whose
                ' SELECT_FLAG is True. For example, three rows flagged True, False, True with the
                ' list on give two preview calls.
                If DSXml.Tables("U_SPR_CONFIRM_ALL").Rows(intI)("SELECT_FLAG") = True Or Flag_Check_List = False Then
                    ' PS_ID and SPR_ID are passed as strings, and "FILE" selects file output
                    ' rather than on-screen preview.
                    Preview_SPR_CONFIRM(DSXml.Tables("U_SPR_CONFIRM_ALL").Rows(intI)("PS_ID").ToString,
                        DSXml.Tables("U_SPR_CONFIRM_ALL").Rows(intI)("SPR_ID").ToString, "FILE")
                End If
            Next

            Me.Refresh()
        End If
    End Sub

    Private Sub PrintToFile_SPR_VAL_OPR()
        Dim intI As Integer = 0

        If DSXml.Tables("U_SPR_VAL_OPR").Rows.Count > 0 Then
            Me.Refresh()

            For intI = 0 To DSXml.Tables("U_SPR_VAL_OPR_ALL").Rows.Count - 1
                ' This uses the same selection rule as the confirmation loop, but only SPR_ID is
                ' passed to the preview.
                If DSXml.Tables("U_SPR_VAL_OPR_ALL").Rows(intI)("SELECT_FLAG") = True Or Flag_Check_List = False Then
                    Preview_SPR_VAL_OPR(DSXml.Tables("U_SPR_VAL_OPR_ALL").Rows(intI)("SPR_ID").ToString, "FILE")
                End If
            Next

            Me.Refresh()
        End If
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim strPath As String = tbPathToFile.Text.Trim

        If strPath.Length > 0 Then
            ' A trailing backslash is dropped before the path is tested and preset, so "C:\Out\"
            ' becomes "C:\Out".
            If strPath.Substring(strPath.Length - 1, 1) = "\" Then
                strPath = strPath.Substring(0, strPath.Length - 1)
            End If

            Try
                ' Dir returns an empty string when nothing matches, so only an existing path is
                ' preselected. Errors from a malformed path are ignored, and the dialog opens
                ' without a preset.
                If Dir(strPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strPath
                End If
            Catch exp As Exception

            End Try
        End If

        ' The text box changes only on OK; Cancel keeps the typed path.
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tbPathToFile.Text = FolderBrowserDialog1.SelectedPath
        End If

        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub chkPrintToFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrintToFile.CheckedChanged
        ' The folder button and path box follow the checkbox together, so a path can be edited
        ' only while file output is on.
        BtnFolderBrowser.Enabled = chkPrintToFile.Checked
        tbPathToFile.Enabled = chkPrintToFile.Checked
    End Sub

    Private Sub cmbNameR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNameR.SelectedIndexChanged
        ' SelectedIndex indexes the parallel arrays aIMPORT_RESIDENT_ID and aIMPORT_BaseNumber
        ' directly, so they must stay in the same order as the combo items.
        intRESIDENT_ID = aIMPORT_RESIDENT_ID(cmbNameR.SelectedIndex)

        ' An ID of 0 counts as invalid: all of DSXml is cleared and txtBaseNumber keeps its old
        ' text.
        If intRESIDENT_ID = 0 Then
            Common.MsgError("Неверный идентификатор Клиента Банка.", "Сообщение об ошибке")
            DSXml.Clear()
            Exit Sub
        End If

        txtBaseNumber.Text = aIMPORT_BaseNumber(cmbNameR.SelectedIndex)
    End Sub

    Private Sub tbD_PRED_BANK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.TextChanged
        Common.FiltrInputDate(tbD_PRED_BANK)
    End Sub

    Private Sub tbD_OFORM_PEREOFORM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREOFORM.TextChanged
        Common.FiltrInputDate(tbD_OFORM_PEREOFORM)
    End Sub

    Private Sub tbD_OFORM_PEREOFORM_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREOFORM.GotFocus
        ' Setting SelectionLength to 0 keeps the focused text unselected, so a keystroke does not
        ' replace the whole date.
        tbD_OFORM_PEREOFORM.SelectionLength = 0
    End Sub

    Private Sub tbD_PRED_BANK_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.GotFocus
        tbD_PRED_BANK.SelectionLength = 0
    End Sub

    Private Sub tbD_PRED_BANK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.LostFocus
        Common.FormatInputDate(tbD_PRED_BANK)
    End Sub

    Private Sub tbD_OFORM_PEREOFORM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREOFORM.LostFocus
        Common.FormatInputDate(tbD_OFORM_PEREOFORM)
    End Sub

    ''' <summary>
    ''' The handler name says tbD_PRED_SPR, but the Handles clause binds it to tbD_PRED_BANK_SPR.
    ''' </summary>
    Private Sub tbD_PRED_SPR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK_SPR.TextChanged
        Common.FiltrInputDate(tbD_PRED_BANK_SPR)
    End Sub

    Private Sub tbD_PRED_SPR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK_SPR.LostFocus
        Common.FormatInputDate(tbD_PRED_BANK_SPR)
    End Sub

    Private Sub tbD_PRED_SPR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK_SPR.GotFocus
        tbD_PRED_BANK_SPR.SelectionLength = 0
    End Sub

    Private Sub tbD_ACCEPT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.GotFocus
        tbD_ACCEPT.SelectionLength = 0
    End Sub

    Private Sub tbD_ACCEPT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.LostFocus
        Common.FormatInputDate(tbD_ACCEPT)
    End Sub

    Private Sub tbD_ACCEPT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.TextChanged
        Common.FiltrInputDate(tbD_ACCEPT)
    End Sub

    Private Sub btnMonth_D_PRED_BANK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_PRED_BANK.Click
        Dim sDate As String = tbD_PRED_BANK.Text.Trim
        ' FrmMonth starts from the current trimmed text and is shown modally; its sDate is read
        ' after it closes.
        Dim frm As New FrmMonth(sDate, False)

        frm.ShowDialog()

        ' A blank result, for example after the picker is closed without a choice, keeps the
        ' existing text. IIf evaluates both branches either way.
        tbD_PRED_BANK.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_PRED_BANK.Text)
    End Sub

    Private Sub btnMonth_D_OFORM_PEREOFORM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_OFORM_PEREOFORM.Click
        Dim sDate As String = tbD_OFORM_PEREOFORM.Text.Trim
        Dim frm As New FrmMonth(sDate, False)

        frm.ShowDialog()

        tbD_OFORM_PEREOFORM.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_OFORM_PEREOFORM.Text)
    End Sub


    Private Sub btnMonth_D_PRED_BANK_SPR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_PRED_BANK_SPR.Click
        Dim sDate As String = tbD_PRED_BANK_SPR.Text.Trim
        Dim frm As New FrmMonth(sDate, False)

        frm.ShowDialog()

        tbD_PRED_BANK_SPR.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_PRED_BANK_SPR.Text)
    End Sub

    Private Sub btnMonth_D_ACCEPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_ACCEPT.Click
        Dim sDate As String = tbD_ACCEPT.Text.Trim
        Dim frm As New FrmMonth(sDate, False)

        frm.ShowDialog()

        ' This follows the same pattern as the other month buttons; assigning Text also fires
        ' TextChanged, so the filter runs on the picked date.
        tbD_ACCEPT.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_ACCEPT.Text)
    End Sub

End Class

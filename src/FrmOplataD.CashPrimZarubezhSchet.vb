' Keeps this form's cash-settlement controls, combined note and foreign-account fields in line
' with what the user picks. Tuner_CASH reads the direction code and the chosen cash method, then
' enables, disables and relabels the dependent date and flag controls and rebuilds tbPRIM_Full
' through MakeOPLATA_PRIM_VBK. It runs again when a cash method is committed or the cash flag
' checkbox changes. Editing tbPRIM rebuilds the full note with a similar prefix rule. Picking a
' foreign account copies its bank details and locks the code controls, and several fields move
' focus forward on Enter.
Option Explicit On

Imports System.ComponentModel
Imports BCCAS

Partial Public Class FrmOplataD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The direction code is the first character of cmbDIRECTION's text, so text starting with "1"
    ''' gives "1". Empty text gives "", which takes the generic label and disables the cash method.
    ''' </summary>
    Private Sub Tuner_CASH()
        Dim idxDIRECTION As String = If(cmbDIRECTION.Text.Length > 0, cmbDIRECTION.Text.Chars(0), "")

        'cmbPR_CASH - Наличный способ расчёта/перевода/конвертации
        If idxDIRECTION = "1" Then cmbPR_CASH.Items(1) = "НК - получение наличных средств"
        If idxDIRECTION = "2" Then cmbPR_CASH.Items(1) = "НК - передача наличных средств"
        If (idxDIRECTION <> "1" And idxDIRECTION <> "2") Then cmbPR_CASH.Items(1) = "НК - получение / передача наличных средств"

        cmbPR_CASH.Enabled = (idxDIRECTION = "1") Or (idxDIRECTION = "2")
        ' Index 0 or -1 means no cash method is chosen, so every dependent control is disabled and
        ' the note gets an empty prefix.
        If Not cmbPR_CASH.Enabled Or cmbPR_CASH.SelectedIndex <= 0 Then
            txtD_CASH_SCHET_KASSA.Enabled = False : txtD_CASH_SCHET_KASSA.Text = "Дата зачисления / внесения"
            tbD_CASH_SCHET_KASSA.Enabled = False

            txtCASH_PRIZ_OUT.Enabled = False
            chkCASH_PRIZ_OUT.Enabled = False

            txtD_CASH_IMPORT.Enabled = False
            tbD_CASH_IMPORT.Enabled = False

            tbPRIM_Full.Text = MakeOPLATA_PRIM_VBK("", Me.tbPRIM.Text.Trim)
        Else
            ' The cash-desk or account date is editable only for direction 1, yet its label is
            ' still set below for direction 2.
            txtD_CASH_SCHET_KASSA.Enabled = (idxDIRECTION = "1")
            tbD_CASH_SCHET_KASSA.Enabled = (idxDIRECTION = "1")

            ' Index 2 labels the date as crediting to the account and index 1 as depositing at the
            ' cash desk. Any other index keeps the previous label.
            If cmbPR_CASH.SelectedIndex = 2 Then
                txtD_CASH_SCHET_KASSA.Text = "Дата зачисления на счёт в УБ"
            ElseIf cmbPR_CASH.SelectedIndex = 1 Then
                txtD_CASH_SCHET_KASSA.Text = "Дата внесения в кассу"
            End If

            txtCASH_PRIZ_OUT.Enabled = True
            chkCASH_PRIZ_OUT.Enabled = True

            ' Needs both direction 1 and the checked flag. Because toggling the checkbox re-runs
            ' Tuner_CASH, this follows the checkbox at once.
            txtD_CASH_IMPORT.Enabled = (idxDIRECTION = "1") And chkCASH_PRIZ_OUT.Checked
            tbD_CASH_IMPORT.Enabled = (idxDIRECTION = "1") And chkCASH_PRIZ_OUT.Checked

            ' The prefix is the first two characters of the selected text, so "НК - получение
            ' наличных средств" gives "НК".
            tbPRIM_Full.Text = MakeOPLATA_PRIM_VBK(If(cmbPR_CASH.Enabled And cmbPR_CASH.Text.Length > 0, cmbPR_CASH.Text.Substring(0, 2), ""), Me.tbPRIM.Text.Trim)
        End If
    End Sub

    Private Sub cmbPR_CASH_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPR_CASH.SelectionChangeCommitted
        Tuner_CASH()
    End Sub
    Private Sub tbPRIM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPRIM.TextChanged
        ' Unlike Tuner_CASH, this checks only that the combo is enabled and has text, not its
        ' SelectedIndex.
        tbPRIM_Full.Text = MakeOPLATA_PRIM_VBK(If(cmbPR_CASH.Enabled And cmbPR_CASH.Text.Length > 0, cmbPR_CASH.Text.Substring(0, 2), ""), Me.tbPRIM.Text.Trim)
    End Sub
    Private Sub btnPrim_Info_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrim_Info.Click
        Message.Information("Итоговое примечание, отображаемое в ВБК, формируется на основании значений следующих реквизитов формы:" + vbCrLf + vbCrLf + "- Проведение расчётов с нерезидентами в наличной форме;" + vbCrLf + "- Примечание для ВБК.", "Правило заполнения реквизита формы")
    End Sub

    Private Sub tbPRIM_Full_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_Full.KeyDown
        ' Handled stops the default Enter processing; focus then moves to the next tab stop,
        ' wrapping past the last control.
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(sender, True, True, True, True)
    End Sub
    Private Sub tbPLAT_GUID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPLAT_GUID.KeyDown
        ' e.Handled is not set here, so the textbox still receives the Enter key.
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(sender, True, True, True, True)
    End Sub
    Private Sub tbD_CASH_IMPORT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CASH_IMPORT.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(sender, True, True, True, True)
    End Sub
    Private Sub tbD_CASH_IMPORT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CASH_IMPORT.TextChanged
        FiltrInputDate(Me.tbD_CASH_IMPORT)
    End Sub
    Private Sub tbD_CASH_IMPORT_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbD_CASH_IMPORT.Validating
        ' Cancelling keeps focus in the field until the date passes validation.
        If Not FormatInputDateWithValidating(sender) Then e.Cancel = True
    End Sub

    Private Sub chkCASH_PRIZ_OUT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCASH_PRIZ_OUT.CheckedChanged
        Tuner_CASH()
    End Sub

    Private Sub cmbZARUBEZH_SCHET_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbZARUBEZH_SCHET.SelectedValueChanged
        ' A Nothing SelectedValue becomes -1, so both "no selection" and -1 reopen manual entry of
        ' the code and clear the bank fields.
        If (If(cmbZARUBEZH_SCHET.SelectedValue, -1) = -1) Then
            Me.tbZarubezhSchet_BankName.Text = ""
            Me.tbZarubezhSchet_SWIFT.Text = ""

            txtKodsInBank.Enabled = True
            cmbKODS_IN_BANK.Enabled = True
            cmbKodsInBank_CountryName.Enabled = True

            cmbKODS_IN_BANK.SelectedIndex = -1
        Else
            ' The selected item is a row of the bound data view, read by its NAMEB, SWIFT and KODS
            ' columns.
            Dim drv As DataRowView = Me.cmbZARUBEZH_SCHET.SelectedItem

            Me.tbZarubezhSchet_BankName.Text = drv("NAMEB").ToString
            Me.tbZarubezhSchet_SWIFT.Text = drv("SWIFT").ToString

            txtKodsInBank.Enabled = False
            cmbKODS_IN_BANK.Enabled = False
            cmbKodsInBank_CountryName.Enabled = False

            ' The code combo is set by text while locked, so its value follows the chosen account.
            cmbKODS_IN_BANK.Text = drv("KODS").ToString
        End If
    End Sub
    Private Sub cmbZARUBEZH_SCHET_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbZARUBEZH_SCHET.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(sender, True, True, True, True)
    End Sub

    ''' <summary>
    ''' Resets the listed payment fields only; cash and foreign-account controls keep their values.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        cmbVID_USLUG.SelectedIndex = -1
        cmbF402_KODOP.SelectedIndex = -1

        tbD_VAL.Text = ""
        cmbVID_DIRECTION.SelectedIndex = -1
        tbSUM_VAL.Text = ""
        tbD_REFER_FIRST.Text = ""
        cmbVID_DIRECTION_FIRST.SelectedIndex = -1
        cmbKODOP_FIRST.SelectedIndex = -1
        tbKODOP_FIRST.Text = ""
        tbBIK_UPOLNOMB.Text = ""
        tbPRIM_IN_PART_BANK_USLUG.Text = ""
        tbPRIM1.Text = ""
        tbPRIM2.Text = ""
        tbPRIM_USL.Text = ""
        cmbPRIM_KODS.SelectedIndex = -1
        cmbPRIM_NAMES.SelectedIndex = -1

        cmbPRIM_KODS_DOLG.SelectedIndex = -1
        cmbPRIM_NAMES_DOLG.SelectedIndex = -1
        tbPRIM_INN_DOLG.Text = ""
    End Sub

    Private Sub tbKOD_VAL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKOD_VAL.TextChanged
    End Sub

End Class

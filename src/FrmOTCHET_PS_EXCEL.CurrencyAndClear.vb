' Checks a typed currency code against a lookup and shows its name, and resets the form's inputs
' to empty text or first list items.
Imports ClosedXML.Excel
Imports System.Web.UI

Partial Public Class FrmOTCHET_PS_EXCEL
    Inherits System.Windows.Forms.Form

    Private Sub cmbKVALK_Validated(sender As Object, e As System.EventArgs) Handles cmbKVALK.Validated
        Dim sNameV As String = ""
        ' A blank code skips the lookup and leaves txtNameV as it was.
        If Len(cmbKVALK.Text.Trim) <> 0 Then             ' наименование валюты 
            ' A zero result counts as found, and sNameV is shown as the name.
            If VALW_GetName(Trim(cmbKVALK.Text), sNameV) = 0 Then
                txtNameV.Text = sNameV
            Else
                txtNameV.Text = ""
                MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation, "Список УК")
                cmbKVALK.Focus()
                Return
            End If
        End If
    End Sub

    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click

        '  очсистка  
        txtD_CALC.Text = ""
        txtD_CALC_END.Text = ""
        ' Selecting index 0 requires each list to hold at least one item.
        cmbResidents.SelectedIndex = 0
        cmbKodContract.SelectedIndex = 0
        txtD_PS_C.Text = ""
        txtD_PS_PO.Text = ""
        txtD_PRED_C.Text = ""
        txtD_PRED_PO.Text = ""
        txtDKONTR_C.Text = ""
        txtDKONTR_PO.Text = ""
        txtDEND_C.Text = ""
        txtDEND_PO.Text = ""
        TxtDPereof_C.Text = ""
        TxtDPereof_PO.Text = ""
        TxtD_DPRED_PEREOF_C.Text = ""
        TxtD_PRED_PEREOF_PO.Text = ""
        ' Setting Text here does not raise Validated, so the name is cleared directly.
        cmbKVALK.Text = ""
        txtNameV.Text = ""
    End Sub

End Class

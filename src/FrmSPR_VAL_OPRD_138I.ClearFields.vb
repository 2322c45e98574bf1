' Resets the form so the next currency operation can be entered: it locks the header and bank
' fields, keeps the trimmed tbN_KOR value, advances the tbNPP sequence number and blanks the
' per-operation inputs.
Imports System.Windows.Forms

Partial Public Class FrmSPR_VAL_OPRD_138I
    Inherits System.Windows.Forms.Form

    Private Sub ClsFields()

        ' The value is read trimmed and written back below, so only surrounding spaces change.
        Dim tDatePr As String = tbN_KOR.Text.Trim

        Me.Text = "Добавление валютной операции в СВО по форме Инструкции № 138-И"

        Me.tbNumberSpravki.Enabled = False
        Me.tbD_PRED.Enabled = False

        Me.tbD_PRED_BANK.Enabled = False
        Me.tbD_ACCEPT.Enabled = False
        Me.chkKOR.Enabled = False
        Me.tbN_KOR.Enabled = False
        Me.tbN_KOR.Text = tDatePr


        Me.cmbNumSchet.Enabled = False

        Me.cmbKODS_IN_BANK.Enabled = False
        Me.cmbNameCountry_IN_BANK.Enabled = False

        Try
            ' For example, 5 becomes 6; empty or non-numeric text, or Integer.MaxValue
            ' overflowing, goes to the catch and clears the field.
            Me.tbNPP.Text = CStr(CInt(Me.tbNPP.Text) + 1)
        Catch ex As Exception
            Me.tbNPP.Text = ""
        End Try

        Me.tbN_UVED.Text = ""
        Me.tbD_SPR.Text = ""
        Me.cmbDIRECTION.SelectedIndex = -1
        Me.cmbKODOP.Text = ""
        Me.cmbKODOP.SelectedIndex = -1
        Me.cmbVALP.Text = ""
        Me.cmbVALP.SelectedIndex = -1
        Me.tbSUMP.Text = ""
        Me.cmbPS.Text = ""
        Me.cmbVALK.SelectedIndex = -1
        Me.tbSUMK.Text = ""
        Me.tbPrim.Text = ""
        Me.tbN_DOG.Text = ""
        Me.tbD_DOG.Text = ""
        Me.tbD_UVED.Text = ""
        Me.tbD_SPR_DR_BANK.Text = ""
        Me.tbD_IZM_FOR_KOR.Text = ""
        Me.tbD_OZHID.Text = ""
        Me.tbD_AVANS.Text = ""
        Me.tbU_ISB_ID.Text = ""
    End Sub

End Class

' Resets the form so the next currency operation can be added: it retitles the window, disables
' the header fields, keeps the correction number, advances the sequence number and blanks the
' per-operation inputs.
Partial Public Class FrmSPR_VAL_OPRD_181I
    Inherits System.Windows.Forms.Form

    Private Sub ClsFields()
        ' The trimmed correction number is saved here and written back after the field is
        ' disabled, so it carries over to the next operation.
        Dim buf_num_kor As String = tbN_KOR.Text.Trim

        Me.Text = "Добавление валютной операции в СВО по форме Инструкции № 181-И"
        tbNumberSpravki.Enabled = False
        tbD_PRED.Enabled = False
        tbD_PRED_BANK.Enabled = False
        tbD_ACCEPT.Enabled = False
        chkKOR.Enabled = False
        tbN_KOR.Enabled = False
        tbN_KOR.Text = buf_num_kor
        cmbNumSchet.Enabled = False
        cmbKODS_IN_BANK.Enabled = False
        cmbNameCountry_IN_BANK.Enabled = False
        Try
            ' Advances the sequence number, e.g. "7" becomes "8"; blank or non-numeric text makes
            ' CInt throw, and the field is then left empty.
            tbNPP.Text = CStr(CInt(tbNPP.Text) + 1)
        Catch ex As Exception
            tbNPP.Text = ""
        End Try
        tbN_UVED.Text = ""
        tbD_SPR.Text = ""
        cmbDIRECTION.SelectedIndex = -1
        cmbKODOP.Text = ""
        cmbKODOP.SelectedIndex = -1
        cmbVALP.Text = ""
        cmbVALP.SelectedIndex = -1
        tbSUMP.Text = ""
        cmbPS.Text = ""
        cmbVALK.SelectedIndex = -1
        tbSUMK.Text = ""
        tbPrim.Text = ""
        tbN_DOG.Text = ""
        tbD_DOG.Text = ""
        tbD_UVED.Text = ""
        tbD_SPR_DR_BANK.Text = ""
        tbD_IZM_FOR_KOR.Text = ""
        cmbPRIZ_REASON_KOR.SelectedIndex = -1
        tbD_OZHID.Text = ""
        tbD_AVANS.Text = ""
        tbU_ISB_ID.Text = ""
        cmbPR_PRED_DOC.SelectedIndex = -1
    End Sub

End Class

' Handles viewing the entered document in Windows, clearing the entry fields, and marking a record
' as not recommended for transfer. For viewing, when the save-file option is chosen and _PIC holds
' bytes, those bytes go to a temporary file and that file is opened.
Imports System.IO
Imports BCCAS
Imports BCCAS.SpecialDirectory


Partial Public Class FrmGRAFIC_FILESD_NEW
    Inherits System.Windows.Forms.Form

    Private Sub buttonViewInWindows_Click(sender As Object, e As EventArgs) Handles buttonViewInWindows.Click
        Dim path = tbPATH.Text.Trim()

        ' A bare URL scheme with nothing after it counts as no path.
        If (path = "" Or path = "http://" Or path = "https://") Then
            Message.Warning("Не указан документ для просмотра.", Text)
            Return
        End If

        If rbSaveFile.Checked AndAlso _PIC IsNot Nothing Then
            path = CreateTempFile(path)

            ' An empty result from CreateTempFile is treated as failure.
            If path = "" Then
                Message.Warning("Не удалось выгрузить документ из базы данных для просмотра.", Text)
                Return
            End If

            Try
                File.WriteAllBytes(path, _PIC)
            Catch ex As Exception
                Message.Error("Не удалось выгрузить документ из базы данных на диск.", ex.Message, Text)
                Return
            End Try
        End If

        VK.ShowByViewerFromReestr(path, Handle, rbSaveURL.Checked)
    End Sub

    Private Sub tbPATH_TextChanged(sender As Object, e As EventArgs) Handles tbPATH.TextChanged
        buttonViewInWindows.Enabled = Not String.IsNullOrWhiteSpace(tbPATH.Text)
    End Sub

#Region " Local Sub / Function "

    Private Sub ClearFields()
        tbPATH.Text = ""
        cmbEXTENSION.Text = ""
        tbPRIM.Text = ""
        tbU_ISB_ID.Text = ""

        ' If the date or part number is missing, the whole number group is cleared. Otherwise only
        ' the part number is incremented, so "3" becomes "4" for the next part.
        If (dateDOCUMENT_DATE.Text.Length = 0 Or String.IsNullOrWhiteSpace(tbDOCUMENT_PART_NUMBER.Text)) Then
            tbDOCUMENT_NUMBER.Text = ""
            dateDOCUMENT_DATE.Text = ""
            tbDOCUMENT_PART_NUMBER.Text = ""
        Else
            tbDOCUMENT_PART_NUMBER.Text = (CInt(tbDOCUMENT_PART_NUMBER.Text.Trim()) + 1).ToString()
        End If

        ChangeTypeSave()
    End Sub
#End Region

    Private Sub btn4512NotRec_Click(sender As Object, e As EventArgs) Handles btn4512NotRec.Click
        ' OrElse skips RecommendToTransfer when inserting.
        If _userOperation = Action.Insert OrElse RecommendToTransfer(_RESIDENT_ID, _FILES_ID, Nothing, tbREC_SEND_PRIM.Text.Trim(), True) Then
            tbREC_SEND_DATE.Text = ""
            _PR_NOT_REC_SEND = True

            txtPR_NOT_REC_SEND.Visible = True
            DailyTransferEnabled()
        End If
    End Sub
End Class

Partial Class FrmGTD_ES

    ''' <summary>
    ''' As BtnFolderBrowserEM_Click, for the receipts folder: the chosen folder is saved as
    ''' PathToFTS_1459PP_KVIT (when it exists) and kept in gPathToFTS_1459PP_KVIT.
    ''' </summary>
    Private Sub BtnFolderBrowserKVIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowserKVIT.Click
        Dim sPath As String = gPathToFTS_1459PP_KVIT.Trim
        If sPath.EndsWith("\") Then sPath = sPath.Substring(0, sPath.Length - 1)
        Try
            FolderBrowserDialog1.SelectedPath = If(sPath.Length > 0 AndAlso Dir(sPath, FileAttribute.Directory).Trim.Length > 0, sPath, "")
        Catch ex As Exception
        End Try
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK AndAlso FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
            tbPathToKVIT.Text = FolderBrowserDialog1.SelectedPath
            If Dir(tbPathToKVIT.Text, FileAttribute.Directory).Trim.Length <> 0 Then SetPath(False, "PathToFTS_1459PP_KVIT", tbPathToKVIT.Text.Trim)
            gPathToFTS_1459PP_KVIT = tbPathToKVIT.Text.Trim
        End If
    End Sub

    ''' <summary>An error receipt for an archive can be made once the archive is chosen.</summary>
    Private Sub tbARJName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbARJName.TextChanged
        btnMakeErrKvitARJ.Enabled = tbARJName.Text.Trim.Length > 0
    End Sub

    Private Sub btnMakeErrKvitARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeErrKvitARJ.Click
        Cursor.Current = Cursors.WaitCursor
        MakeXML_KVIT_ARJ(tbPathToKVIT.Text.Trim)
        Cursor.Current = Cursors.Default
    End Sub

End Class

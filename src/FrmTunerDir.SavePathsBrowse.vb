' Saves the form's working-directory settings and lets the user pick folders for some of them.
' SavePathWorkDir walks the path text boxes in a fixed order and passes each trimmed value, with
' its key, to SetPath. It copies a value into its matching global only after SetPath accepts it,
' and it stops at the first refusal. The browse handlers share one FolderBrowserDialog1: each one
' starts the dialog at its text box's folder when that folder exists, writes the chosen folder
' back into the same text box, and then disposes the dialog. Picking a folder changes only the
' text box; nothing is stored until SavePathWorkDir runs.
Partial Public Class FrmTunerDir
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sends every path text box through SetPath and, on success, into its global, always in the
    ''' order written below. AllBanks is passed unchanged to every call. The first call that returns
    ''' False ends the method at once. Paths before it are already stored and their globals updated,
    ''' while paths after it keep their old stored and global values. The confirmation message is
    ''' also skipped, so a failure partway leaves the settings only partly saved.
    ''' </summary>
    Private Sub SavePathWorkDir(ByVal AllBanks As Boolean)

        ' Every pair follows this pattern: the key string is the global's name without its leading
        ' g. The text is trimmed each time it is read, so the stored value and the global agree.
        ' For example, "  D:\Proto\ " is saved and held as "D:\Proto\". Only spaces are removed; a
        ' trailing backslash is kept here, unlike in the browse handlers.
        If SetPath(AllBanks, "PathProtokol", Me.tbPathProtokol.Text.Trim) = False Then Exit Sub
        ' The global is assigned only after SetPath returns True, so a value SetPath refuses never
        ' reaches the in-memory setting.
        gPathProtokol = Me.tbPathProtokol.Text.Trim
        If SetPath(AllBanks, "PathF665", Me.tbPathF665.Text.Trim) = False Then Exit Sub
        gPathF665 = Me.tbPathF665.Text.Trim
        If SetPath(AllBanks, "PathF664", Me.tbPathF664.Text.Trim) = False Then Exit Sub
        gPathF664 = Me.tbPathF664.Text.Trim
        If SetPath(AllBanks, "PathF402", Me.tbPathF402.Text.Trim) = False Then Exit Sub
        gPathF402 = Me.tbPathF402.Text.Trim
        If SetPath(AllBanks, "PathCentralBank", Me.tbPathCentralBank.Text.Trim) = False Then Exit Sub
        gPathCentralBank = Me.tbPathCentralBank.Text.Trim
        If SetPath(AllBanks, "PathTemp", Me.tbPathTemp.Text.Trim) = False Then Exit Sub
        gPathTemp = Me.tbPathTemp.Text.Trim
        If SetPath(AllBanks, "PathQuery", Me.tbPathQuery.Text.Trim) = False Then Exit Sub
        gPathQuery = Me.tbPathQuery.Text.Trim
        If SetPath(AllBanks, "PathToSELNEZO", Me.tbPathToSELNEZO.Text.Trim) = False Then Exit Sub
        gPathToSELNEZO = Me.tbPathToSELNEZO.Text.Trim
        If SetPath(AllBanks, "PathFromSELNEZO", Me.tbPathFromSELNEZO.Text.Trim) = False Then Exit Sub
        gPathFromSELNEZO = Me.tbPathFromSELNEZO.Text.Trim
        If SetPath(AllBanks, "PathTemplate", Me.tbPathTemplate.Text.Trim) = False Then Exit Sub
        gPathTemplate = Me.tbPathTemplate.Text.Trim
        If SetPath(AllBanks, "PathLetters", Me.tbPathLetters.Text.Trim) = False Then Exit Sub
        gPathLetters = Me.tbPathLetters.Text.Trim

        ' The groups below differ only in key, text box and global names. When adding a path, add
        ' both lines as a pair and keep the key and the global in step. Nothing here checks them
        ' against each other, so a mismatch would store the value under one name and hold it in
        ' another without any error.
        If SetPath(AllBanks, "PathToESC4512U", Me.tbPathToESC4512U.Text.Trim) = False Then Exit Sub
        gPathToESC4512U = Me.tbPathToESC4512U.Text.Trim
        If SetPath(AllBanks, "PathToECC4512U", Me.tbPathToECC4512U.Text.Trim) = False Then Exit Sub
        gPathToECC4512U = Me.tbPathToECC4512U.Text.Trim
        If SetPath(AllBanks, "PathToESC4512U_KA_Secret", Me.tbPathToESC4512U_KA_Secret.Text.Trim) = False Then Exit Sub
        gPathToESC4512U_KA_Secret = Me.tbPathToESC4512U_KA_Secret.Text.Trim
        If SetPath(AllBanks, "PathToECC4512U_KA_Secret", Me.tbPathToECC4512U_KA_Secret.Text.Trim) = False Then Exit Sub
        gPathToECC4512U_KA_Secret = Me.tbPathToECC4512U_KA_Secret.Text.Trim
        If SetPath(AllBanks, "PathToESC4512U_ARJ", Me.tbPathToESC4512U_ARJ.Text.Trim) = False Then Exit Sub
        gPathToESC4512U_ARJ = Me.tbPathToESC4512U_ARJ.Text.Trim
        If SetPath(AllBanks, "PathToECC4512U_ARJ", Me.tbPathToECC4512U_ARJ.Text.Trim) = False Then Exit Sub
        gPathToECC4512U_ARJ = Me.tbPathToECC4512U_ARJ.Text.Trim
        If SetPath(AllBanks, "PathToESC4512U_UVED", Me.tbPathToESC4512U_UVED.Text.Trim) = False Then Exit Sub
        gPathToESC4512U_UVED = Me.tbPathToESC4512U_UVED.Text.Trim
        If SetPath(AllBanks, "PathToECC4512U_UVED", Me.tbPathToECC4512U_UVED.Text.Trim) = False Then Exit Sub
        gPathToECC4512U_UVED = Me.tbPathToECC4512U_UVED.Text.Trim
        If SetPath(AllBanks, "PathToESC4512U_KVIT", Me.tbPathToESC4512U_KVIT.Text.Trim) = False Then Exit Sub
        gPathToESC4512U_KVIT = Me.tbPathToESC4512U_KVIT.Text.Trim
        If SetPath(AllBanks, "PathToECC4512U_KVIT", Me.tbPathToECC4512U_KVIT.Text.Trim) = False Then Exit Sub
        gPathToECC4512U_KVIT = Me.tbPathToECC4512U_KVIT.Text.Trim

        If SetPath(AllBanks, "PathToESK4512U", Me.tbPathToESK4512U.Text.Trim) = False Then Exit Sub
        gPathToESK4512U = Me.tbPathToESK4512U.Text.Trim
        If SetPath(AllBanks, "PathToECK4512U", Me.tbPathToECK4512U.Text.Trim) = False Then Exit Sub
        gPathToECK4512U = Me.tbPathToECK4512U.Text.Trim
        If SetPath(AllBanks, "PathToESK4512U_KA_Secret", Me.tbPathToESK4512U_KA_Secret.Text.Trim) = False Then Exit Sub
        gPathToESK4512U_KA_Secret = Me.tbPathToESK4512U_KA_Secret.Text.Trim
        If SetPath(AllBanks, "PathToECK4512U_KA_Secret", Me.tbPathToECK4512U_KA_Secret.Text.Trim) = False Then Exit Sub
        gPathToECK4512U_KA_Secret = Me.tbPathToECK4512U_KA_Secret.Text.Trim
        If SetPath(AllBanks, "PathToESK4512U_ARJ", Me.tbPathToESK4512U_ARJ.Text.Trim) = False Then Exit Sub
        gPathToESK4512U_ARJ = Me.tbPathToESK4512U_ARJ.Text.Trim
        If SetPath(AllBanks, "PathToECK4512U_ARJ", Me.tbPathToECK4512U_ARJ.Text.Trim) = False Then Exit Sub
        gPathToECK4512U_ARJ = Me.tbPathToECK4512U_ARJ.Text.Trim
        If SetPath(AllBanks, "PathToESK4512U_UVED", Me.tbPathToESK4512U_UVED.Text.Trim) = False Then Exit Sub
        gPathToESK4512U_UVED = Me.tbPathToESK4512U_UVED.Text.Trim
        If SetPath(AllBanks, "PathToECK4512U_UVED", Me.tbPathToECK4512U_UVED.Text.Trim) = False Then Exit Sub
        gPathToECK4512U_UVED = Me.tbPathToECK4512U_UVED.Text.Trim
        If SetPath(AllBanks, "PathToESK4512U_KVIT", Me.tbPathToESK4512U_KVIT.Text.Trim) = False Then Exit Sub
        gPathToESK4512U_KVIT = Me.tbPathToESK4512U_KVIT.Text.Trim
        If SetPath(AllBanks, "PathToECK4512U_KVIT", Me.tbPathToECK4512U_KVIT.Text.Trim) = False Then Exit Sub
        gPathToECK4512U_KVIT = Me.tbPathToECK4512U_KVIT.Text.Trim

        ' This group mixes PathFrom and PathTo keys. The text box and global always carry the same
        ' prefix as the key, e.g. key PathFromFTS_1459PP_EM pairs with tbPathFromFTS_1459PP_EM and
        ' gPathFromFTS_1459PP_EM.
        If SetPath(AllBanks, "PathFromFTS_1459PP_ARJ_EM", Me.tbPathFromFTS_1459PP_ARJ_EM.Text.Trim) = False Then Exit Sub
        gPathFromFTS_1459PP_ARJ_EM = Me.tbPathFromFTS_1459PP_ARJ_EM.Text.Trim
        If SetPath(AllBanks, "PathFromFTS_1459PP_EM", Me.tbPathFromFTS_1459PP_EM.Text.Trim) = False Then Exit Sub
        gPathFromFTS_1459PP_EM = Me.tbPathFromFTS_1459PP_EM.Text.Trim
        If SetPath(AllBanks, "PathToFTS_1459PP_KVIT", Me.tbPathToFTS_1459PP_KVIT.Text.Trim) = False Then Exit Sub
        gPathToFTS_1459PP_KVIT = Me.tbPathToFTS_1459PP_KVIT.Text.Trim
        If SetPath(AllBanks, "PathToFTS_1459PP_KVIT_Secret", Me.tbPathToFTS_1459PP_KVIT_Secret.Text.Trim) = False Then Exit Sub
        gPathToFTS_1459PP_KVIT_Secret = Me.tbPathToFTS_1459PP_KVIT_Secret.Text.Trim
        If SetPath(AllBanks, "PathToFTS_1459PP_ARJ_KVIT", Me.tbPathToFTS_1459PP_ARJ_KVIT.Text.Trim) = False Then Exit Sub
        gPathToFTS_1459PP_ARJ_KVIT = Me.tbPathToFTS_1459PP_ARJ_KVIT.Text.Trim
        If SetPath(AllBanks, "PathFromFTS_1459PP_UVED", Me.tbPathFromFTS_1459PP_UVED.Text.Trim) = False Then Exit Sub
        gPathFromFTS_1459PP_UVED = Me.tbPathFromFTS_1459PP_UVED.Text.Trim
        If SetPath(AllBanks, "PathFromFTS_347PP_ARJ_EM", Me.tbPathFromFTS_347PP_ARJ_EM.Text.Trim) = False Then Exit Sub
        gPathFromFTS_347PP_ARJ_EM = Me.tbPathFromFTS_347PP_ARJ_EM.Text.Trim
        If SetPath(AllBanks, "PathFromFTS_347PP_EM", Me.tbPathFromFTS_347PP_EM.Text.Trim) = False Then Exit Sub
        gPathFromFTS_347PP_EM = Me.tbPathFromFTS_347PP_EM.Text.Trim
        If SetPath(AllBanks, "PathToFTS_347PP_KVIT", Me.tbPathToFTS_347PP_KVIT.Text.Trim) = False Then Exit Sub
        gPathToFTS_347PP_KVIT = Me.tbPathToFTS_347PP_KVIT.Text.Trim
        If SetPath(AllBanks, "PathToFTS_347PP_KVIT_Secret", Me.tbPathToFTS_347PP_KVIT_Secret.Text.Trim) = False Then Exit Sub
        gPathToFTS_347PP_KVIT_Secret = Me.tbPathToFTS_347PP_KVIT_Secret.Text.Trim
        If SetPath(AllBanks, "PathToFTS_347PP_ARJ_KVIT", Me.tbPathToFTS_347PP_ARJ_KVIT.Text.Trim) = False Then Exit Sub
        gPathToFTS_347PP_ARJ_KVIT = Me.tbPathToFTS_347PP_ARJ_KVIT.Text.Trim
        If SetPath(AllBanks, "PathFromFTS_347PP_UVED", Me.tbPathFromFTS_347PP_UVED.Text.Trim) = False Then Exit Sub
        gPathFromFTS_347PP_UVED = Me.tbPathFromFTS_347PP_UVED.Text.Trim

        ' The ARJ keys in this group put ARJ right after PathTo, e.g. PathToARJ4498U_ES, where
        ' other groups end with _ARJ. Copy each key exactly as written rather than deriving it
        ' from another group's pattern.
        If SetPath(AllBanks, "PathToES4498U", Me.tbPathToES4498U.Text.Trim) = False Then Exit Sub
        gPathToES4498U = Me.tbPathToES4498U.Text.Trim
        If SetPath(AllBanks, "PathToVBK4498U", Me.tbPathToVBK4498U.Text.Trim) = False Then Exit Sub
        gPathToVBK4498U = Me.tbPathToVBK4498U.Text.Trim
        If SetPath(AllBanks, "PathToESPD4498U", Me.tbPathToESPD4498U.Text.Trim) = False Then Exit Sub
        gPathToESPD4498U = Me.tbPathToESPD4498U.Text.Trim
        If SetPath(AllBanks, "PathToARJ4498U_VBK", Me.tbPathToARJ4498U_VBK.Text.Trim) = False Then Exit Sub
        gPathToARJ4498U_VBK = Me.tbPathToARJ4498U_VBK.Text.Trim
        If SetPath(AllBanks, "PathToARJ4498U_ES", Me.tbPathToARJ4498U_ES.Text.Trim) = False Then Exit Sub
        gPathToARJ4498U_ES = Me.tbPathToARJ4498U_ES.Text.Trim
        If SetPath(AllBanks, "PathToARJ4498U_ESPD", Me.tbPathToARJ4498U_ESPD.Text.Trim) = False Then Exit Sub
        gPathToARJ4498U_ESPD = Me.tbPathToARJ4498U_ESPD.Text.Trim
        If SetPath(AllBanks, "PathToES4498U_IZV", Me.tbPathToES4498U_IZV.Text.Trim) = False Then Exit Sub
        gPathToES4498U_IZV = Me.tbPathToES4498U_IZV.Text.Trim
        If SetPath(AllBanks, "PathToARJ_ES4498U_IZV", Me.tbPathToARJ_ES4498U_IZV.Text.Trim) = False Then Exit Sub
        gPathToARJ_ES4498U_IZV = Me.tbPathToARJ_ES4498U_IZV.Text.Trim
        If SetPath(AllBanks, "PathToARJ_VBK4498U_IZV", Me.tbPathToARJ_VBK4498U_IZV.Text.Trim) = False Then Exit Sub
        gPathToARJ_VBK4498U_IZV = Me.tbPathToARJ_VBK4498U_IZV.Text.Trim
        If SetPath(AllBanks, "PathToARJ_ESPD4498U_IZV", Me.tbPathToARJ_ESPD4498U_IZV.Text.Trim) = False Then Exit Sub
        gPathToARJ_ESPD4498U_IZV = Me.tbPathToARJ_ESPD4498U_IZV.Text.Trim

        If SetPath(AllBanks, "PathToFNS211PR", Me.tbPathToFNS211PR.Text.Trim) = False Then Exit Sub
        gPathToFNS211PR = Me.tbPathToFNS211PR.Text.Trim
        If SetPath(AllBanks, "PathToFNS211PR_KA_Secret", Me.tbPathToFNS211PR_KA_Secret.Text.Trim) = False Then Exit Sub
        gPathToFNS211PR_KA_Secret = Me.tbPathToFNS211PR_KA_Secret.Text.Trim
        If SetPath(AllBanks, "PathToFNS211PR_ARJ", Me.tbPathToFNS211PR_ARJ.Text.Trim) = False Then Exit Sub
        gPathToFNS211PR_ARJ = Me.tbPathToFNS211PR_ARJ.Text.Trim
        If SetPath(AllBanks, "PathFromFNS211PR", Me.tbPathFromFNS211PR.Text.Trim) = False Then Exit Sub
        gPathFromFNS211PR = Me.tbPathFromFNS211PR.Text.Trim

        ' This group's key ends in _KA, while other groups use _KA_Secret. Since the key is the
        ' name SetPath stores under, it must match character for character.
        If SetPath(AllBanks, "PathToVBKRequest", Me.tbPathToVBKRequest.Text.Trim) = False Then Exit Sub
        gPathToVBKRequest = Me.tbPathToVBKRequest.Text.Trim
        If SetPath(AllBanks, "PathToVBKRequest_KA", Me.tbPathToVBKRequest_KA.Text.Trim) = False Then Exit Sub
        gPathToVBKRequest_KA = Me.tbPathToVBKRequest_KA.Text.Trim
        If SetPath(AllBanks, "PathToVBKRequest_ARJ", Me.tbPathToVBKRequest_ARJ.Text.Trim) = False Then Exit Sub
        gPathToVBKRequest_ARJ = Me.tbPathToVBKRequest_ARJ.Text.Trim

        If SetPath(AllBanks, "PathToES172U", Me.tbPathToES172U.Text.Trim) = False Then Exit Sub
        gPathToES172U = Me.tbPathToES172U.Text.Trim
        If SetPath(AllBanks, "PathToES172U_KA_Secret", Me.tbPathToES172U_KA_Secret.Text.Trim) = False Then Exit Sub
        gPathToES172U_KA_Secret = Me.tbPathToES172U_KA_Secret.Text.Trim
        If SetPath(AllBanks, "PathToES172U_ARJ", Me.tbPathToES172U_ARJ.Text.Trim) = False Then Exit Sub
        gPathToES172U_ARJ = Me.tbPathToES172U_ARJ.Text.Trim
        If SetPath(AllBanks, "PathToES172U_UVED", Me.tbPathToES172U_UVED.Text.Trim) = False Then Exit Sub
        gPathToES172U_UVED = Me.tbPathToES172U_UVED.Text.Trim
        If SetPath(AllBanks, "PathToES172U_KVIT", Me.tbPathToES172U_KVIT.Text.Trim) = False Then Exit Sub
        gPathToES172U_KVIT = Me.tbPathToES172U_KVIT.Text.Trim

        If SetPath(AllBanks, "PathToZAPROS788P", Me.tbPathToZAPROS788P.Text.Trim) = False Then Exit Sub
        gPathToZAPROS788P = Me.tbPathToZAPROS788P.Text.Trim
        If SetPath(AllBanks, "PathToZAPROS788P_KA_Secret", Me.tbPathToZAPROS788P_KA_Secret.Text.Trim) = False Then Exit Sub
        gPathToZAPROS788P_KA_Secret = Me.tbPathToZAPROS788P_KA_Secret.Text.Trim
        If SetPath(AllBanks, "PathToZAPROS788P_ARJ", Me.tbPathToZAPROS788P_ARJ.Text.Trim) = False Then Exit Sub
        gPathToZAPROS788P_ARJ = Me.tbPathToZAPROS788P_ARJ.Text.Trim
        If SetPath(AllBanks, "PathToZAPROS788P_UVED", Me.tbPathToZAPROS788P_UVED.Text.Trim) = False Then Exit Sub
        gPathToZAPROS788P_UVED = Me.tbPathToZAPROS788P_UVED.Text.Trim
        If SetPath(AllBanks, "PathToZAPROS788P_DT", Me.tbPathToZAPROS788P_DT.Text.Trim) = False Then Exit Sub
        gPathToZAPROS788P_DT = Me.tbPathToZAPROS788P_DT.Text.Trim

        ' This is the last group. A refusal here still leaves every earlier group saved and its
        ' globals updated.
        If SetPath(AllBanks, "PathToES788P", Me.tbPathToES788P.Text.Trim) = False Then Exit Sub
        gPathToES788P = Me.tbPathToES788P.Text.Trim
        If SetPath(AllBanks, "PathToES788P_KA_Secret", Me.tbPathToES788P_KA_Secret.Text.Trim) = False Then Exit Sub
        gPathToES788P_KA_Secret = Me.tbPathToES788P_KA_Secret.Text.Trim
        If SetPath(AllBanks, "PathToES788P_ARJ", Me.tbPathToES788P_ARJ.Text.Trim) = False Then Exit Sub
        gPathToES788P_ARJ = Me.tbPathToES788P_ARJ.Text.Trim
        If SetPath(AllBanks, "PathToES788P_UVED", Me.tbPathToES788P_UVED.Text.Trim) = False Then Exit Sub
        gPathToES788P_UVED = Me.tbPathToES788P_UVED.Text.Trim
        If SetPath(AllBanks, "PathToES788P_KVIT", Me.tbPathToES788P_KVIT.Text.Trim) = False Then Exit Sub
        gPathToES788P_KVIT = Me.tbPathToES788P_KVIT.Text.Trim

        ' Reached only when every SetPath call above returned True. The form's own caption is used
        ' as the message title.
        BCCAS.Message.Information("Информация сохранена.", Me.Text)

    End Sub


    ''' <summary>
    ''' Opens the folder picker at the folder typed in tbPathProtokol when that folder exists, and
    ''' copies the chosen folder back into the text box on OK. The other browse handlers in this
    ''' file repeat these steps for their own text boxes.
    ''' </summary>
    Private Sub btnFindPathProtokol_Click(sender As Object, e As EventArgs) Handles btnFindPathProtokol.Click

        ' The text is trimmed so that surrounding spaces neither count toward the emptiness test
        ' nor break the existence check.
        Dim s As String = Me.tbPathProtokol.Text.Trim

        If s.Length > 0 Then
            ' Drops one trailing backslash before the existence check, e.g. "C:\Logs\" becomes
            ' "C:\Logs". Only one is removed, so "C:\Logs\\" becomes "C:\Logs\". Mid(s, Len(s), 1)
            ' is the last character, and the length test above keeps Len(s) at least 1.
            If Mid(s, Len(s), 1) = "\" Then s = Mid(s, 1, Len(s) - 1)
            Try
                ' Dir with the Directory attribute returns the name of a matching entry, or an
                ' empty string when nothing matches. A non-blank result therefore means the path
                ' exists, and it becomes the dialog's starting folder. If nothing matches, or Dir
                ' throws on a malformed path, SelectedPath is left as it was, not cleared. The
                ' empty Catch lets the dialog open anyway.
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then FolderBrowserDialog1.SelectedPath = s
            Catch ex As Exception
            End Try
        Else
            ' A blank text box clears any selection left in the shared dialog by an earlier
            ' browse.
            FolderBrowserDialog1.SelectedPath = ""
        End If

        ' Cancelling or closing the dialog leaves the text box untouched. On OK, the path is
        ' written exactly as the dialog returns it, with no backslash trimming.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.tbPathProtokol.Text = FolderBrowserDialog1.SelectedPath
        End If

        ' FolderBrowserDialog1 is a form-level field used by every browse handler here, and each
        ' of them disposes it after showing it.
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps as the Protokol handler, applied to tbPathCentralBank. The chosen folder is saved
    ''' only when SavePathWorkDir later sends it to SetPath under the PathCentralBank key.
    ''' </summary>
    Private Sub btnFindPathCentralBank_Click(sender As Object, e As EventArgs) Handles btnFindPathCentralBank.Click

        Dim s As String = Me.tbPathCentralBank.Text.Trim

        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then s = Mid(s, 1, Len(s) - 1)
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then FolderBrowserDialog1.SelectedPath = s
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.tbPathCentralBank.Text = FolderBrowserDialog1.SelectedPath
        End If

        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps as the Protokol handler, for tbPathF665. When the typed folder is missing, the
    ''' dialog is not started at it and keeps whatever SelectedPath it already held.
    ''' </summary>
    Private Sub btnFindPathF665_Click(sender As Object, e As EventArgs) Handles btnFindPathF665.Click

        Dim s As String = Me.tbPathF665.Text.Trim

        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then s = Mid(s, 1, Len(s) - 1)
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then FolderBrowserDialog1.SelectedPath = s
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.tbPathF665.Text = FolderBrowserDialog1.SelectedPath
        End If

        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps as the Protokol handler, for tbPathTemp. Only the text box changes here;
    ''' gPathTemp is updated by SavePathWorkDir, not by browsing.
    ''' </summary>
    Private Sub btnFindPathTemp_Click(sender As Object, e As EventArgs) Handles btnFindPathTemp.Click

        Dim s As String = Me.tbPathTemp.Text.Trim

        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then s = Mid(s, 1, Len(s) - 1)
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then FolderBrowserDialog1.SelectedPath = s
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.tbPathTemp.Text = FolderBrowserDialog1.SelectedPath
        End If

        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps as the Protokol handler, for tbPathQuery. Typing "C:\Q\" and browsing starts the
    ''' dialog at "C:\Q" if that folder exists. Picking a folder replaces the text box contents.
    ''' </summary>
    Private Sub btnFindPathQuery_Click(sender As Object, e As EventArgs) Handles btnFindPathQuery.Click

        Dim s As String = Me.tbPathQuery.Text.Trim

        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then s = Mid(s, 1, Len(s) - 1)
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then FolderBrowserDialog1.SelectedPath = s
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.tbPathQuery.Text = FolderBrowserDialog1.SelectedPath
        End If

        FolderBrowserDialog1.Dispose()
    End Sub


End Class

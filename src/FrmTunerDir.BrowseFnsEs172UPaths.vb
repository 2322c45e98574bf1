' Each click handler lets the user pick a folder for one path text box on the form, and all of
' them share the single FolderBrowserDialog1. A handler trims the box's text and strips one
' trailing backslash. If the VB Dir function finds that entry, the path becomes the dialog's
' starting selection; an empty box clears the starting selection instead. The dialog is then shown
' modally, the chosen folder is written back into the same text box only on OK, and the dialog is
' disposed. Because the dialog is shared, a typed path that Dir does not find leaves SelectedPath
' as the previous handler left it.
Imports System.IO
Imports BCCAS
Partial Public Class FrmTunerDir
    Inherits System.Windows.Forms.Form

    Private Sub btnFindPathFromFTS_347PP_UVED_Click(sender As Object, e As EventArgs) Handles btnFindPathFromFTS_347PP_UVED.Click
        ' Trim removes surrounding spaces, so a box holding only whitespace takes the empty branch
        ' below and clears the starting selection.
        Dim Path As String = tbPathFromFTS_347PP_UVED.Text.Trim
        If Path.Length > 0 Then
            ' Mid is 1-based, so for "D:\Out\" (length 7) Mid(Path, 7, 1) is "\", and Mid(Path, 1,
            ' 6) yields "D:\Out". Only one trailing backslash is removed per call.
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                ' Dir with vbDirectory returns the name of a matching entry, or an empty string
                ' when none matches. Len of that name is converted to Boolean, so any nonzero
                ' length counts as found. Exceptions Dir raises for a malformed path are swallowed
                ' here, leaving SelectedPath unchanged.
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            ' With an empty SelectedPath, the dialog opens without any folder preselected.
            FolderBrowserDialog1.SelectedPath = ""
        End If
        ' ShowDialog blocks until the user closes the dialog. On Cancel the text box keeps its
        ' original, untrimmed text, because the trimmed copy lives only in the local variable.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only the OK result writes back, replacing the whole text with the folder the user
            ' picked.
            tbPathFromFTS_347PP_UVED.Text = FolderBrowserDialog1.SelectedPath
        End If
        ' Dispose runs after every showing, whether the result was OK or Cancel.
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same flow as the handler above, applied to tbPathFromFTS_347PP_ARJ_EM. The Handles clause,
    ''' not the method name, ties it to btnFindPathFromFTS_347PP_ARJ_EM.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnFindPathFromFTS_347PP_ARJ_EM.Click
        Dim Path As String = tbPathFromFTS_347PP_ARJ_EM.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                ' A path that does not exist simply skips the assignment, so the dialog still
                ' opens.
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathFromFTS_347PP_ARJ_EM.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the folder held in tbPathToFTS_347PP_KVIT_Secret and stores the selection back
    ''' there on OK.
    ''' </summary>
    Private Sub btnFindPathToFTS_347PP_KVIT_Secret_Click(sender As Object, e As EventArgs) Handles btnFindPathToFTS_347PP_KVIT_Secret.Click
        Dim Path As String = tbPathToFTS_347PP_KVIT_Secret.Text.Trim
        If Path.Length > 0 Then
            ' A typed path such as "F:\Kvit\" is shortened to "F:\Kvit" before the existence
            ' check.
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToFTS_347PP_KVIT_Secret.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Two buttons are bound to this handler, and both read and write tbPathToES4498U. The sender
    ''' is never inspected, so either button produces the same result.
    ''' </summary>
    Private Sub btnFindPath_ES_308P_Click(sender As Object, e As EventArgs) Handles btnFindPathToES4498U.Click, btnFindPath_ES_308P.Click
        Dim Path As String = tbPathToES4498U.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                ' Dir receives the full path, so the check looks up the last folder name within
                ' its parent directory.
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToES4498U.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the folder in tbPathToVBK4498U, following the same trim, strip, check and show
    ''' sequence.
    ''' </summary>
    Private Sub btnFindPath_VBK_308P_Click(sender As Object, e As EventArgs) Handles btnFindPathToVBK4498U.Click
        Dim Path As String = tbPathToVBK4498U.Text.Trim
        If Path.Length > 0 Then
            ' Only a single backslash is dropped, so "E:\Data\\" becomes "E:\Data\" and is passed
            ' to Dir in that form.
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToVBK4498U.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the folder in tbPathToARJ4498U_VBK. The method name differs from its button,
    ''' which is wired by the Handles clause.
    ''' </summary>
    Private Sub btnFindPath_ARJ_308P_Click(sender As Object, e As EventArgs) Handles btnFindPathToARJ4498U_VBK.Click
        Dim Path As String = tbPathToARJ4498U_VBK.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            ' Clearing SelectedPath here keeps a folder picked through another box from being
            ' offered as the start for an empty one.
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToARJ4498U_VBK.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Serves tbPathToESK4512U, which is wired to btnFindPathToESK4512U despite the method's name.
    ''' </summary>
    Private Sub btnFindPathToFNS402P_Click(sender As Object, e As EventArgs) Handles btnFindPathToESK4512U.Click
        Dim Path As String = tbPathToESK4512U.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                ' A relative path is looked up by Dir against the current directory rather than
                ' against any folder on this form.
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToESK4512U.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the folder in tbPathToESK4512U_KA_Secret.
    ''' </summary>
    Private Sub btnFindPathToFNS402P_KA_Secret_Click(sender As Object, e As EventArgs) Handles btnFindPathToESK4512U_KA_Secret.Click
        Dim Path As String = tbPathToESK4512U_KA_Secret.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                ' A failure inside Dir is caught and ignored, so the dialog still appears, just
                ' without the typed path preselected.
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToESK4512U_KA_Secret.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the folder in tbPathToESK4512U_ARJ and writes the result back only when the user
    ''' confirms.
    ''' </summary>
    Private Sub btnFindPathToFNS402P_ARJ_Click(sender As Object, e As EventArgs) Handles btnFindPathToESK4512U_ARJ.Click
        Dim Path As String = tbPathToESK4512U_ARJ.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The text box is overwritten only after an OK result; any earlier edits stay if the
            ' user cancels.
            tbPathToESK4512U_ARJ.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Serves tbPathToESK4512U_KVIT through btnFindPathToESK4512U_KVIT, although the method name
    ''' reads as a "From" path.
    ''' </summary>
    Private Sub btnFindPathFromFNS402P_Click(sender As Object, e As EventArgs) Handles btnFindPathToESK4512U_KVIT.Click
        Dim Path As String = tbPathToESK4512U_KVIT.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToESK4512U_KVIT.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the folder in tbPathToFNS211PR.
    ''' </summary>
    Private Sub btnFindPathToFNS211PR_Click(sender As Object, e As EventArgs) Handles btnFindPathToFNS211PR.Click
        Dim Path As String = tbPathToFNS211PR.Text.Trim
        If Path.Length > 0 Then
            ' The check for a trailing backslash runs only inside the nonempty branch, so Mid is
            ' never called with a zero length.
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToFNS211PR.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the folder in tbPathToFNS211PR_KA_Secret.
    ''' </summary>
    Private Sub btnFindPathToFNS211PR_KA_Secret_Click(sender As Object, e As EventArgs) Handles btnFindPathToFNS211PR_KA_Secret.Click
        Dim Path As String = tbPathToFNS211PR_KA_Secret.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Writes the dialog's chosen folder into tbPathToFNS211PR_KA_Secret only after OK.
            tbPathToFNS211PR_KA_Secret.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the folder in tbPathToFNS211PR_ARJ.
    ''' </summary>
    Private Sub btnFindPathToFNS211PR_ARJ_Click(sender As Object, e As EventArgs) Handles btnFindPathToFNS211PR_ARJ.Click
        Dim Path As String = tbPathToFNS211PR_ARJ.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToFNS211PR_ARJ.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the source folder held in tbPathFromFNS211PR, using the same shared dialog as
    ''' the destination boxes.
    ''' </summary>
    Private Sub btnFindPathFromFNS211PR_Click(sender As Object, e As EventArgs) Handles btnFindPathFromFNS211PR.Click
        Dim Path As String = tbPathFromFNS211PR.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathFromFNS211PR.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the folder in tbPathToES172U.
    ''' </summary>
    Private Sub btnFindPathToES172U_Click(sender As Object, e As EventArgs) Handles btnFindPathToES172U.Click
        Dim Path As String = tbPathToES172U.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                ' When Dir finds the entry, the stripped form such as "G:\Es172" becomes the
                ' starting selection, not the text as typed.
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToES172U.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the folder in tbPathToES172U_KA_Secret.
    ''' </summary>
    Private Sub btnFindPathToES172U_KA_Secret_Click(sender As Object, e As EventArgs) Handles btnFindPathToES172U_KA_Secret.Click
        Dim Path As String = tbPathToES172U_KA_Secret.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToES172U_KA_Secret.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the folder in tbPathToES172U_ARJ.
    ''' </summary>
    Private Sub btnFindPathToES172U_ARJ_Click(sender As Object, e As EventArgs) Handles btnFindPathToES172U_ARJ.Click
        Dim Path As String = tbPathToES172U_ARJ.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToES172U_ARJ.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the folder in tbPathToES172U_UVED.
    ''' </summary>
    Private Sub btnFindPathToES172U_UVED_Click(sender As Object, e As EventArgs) Handles btnFindPathToES172U_UVED.Click
        Dim Path As String = tbPathToES172U_UVED.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToES172U_UVED.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the folder in tbPathToES172U_KVIT.
    ''' </summary>
    Private Sub btnFindPathToES172U_KVIT_Click(sender As Object, e As EventArgs) Handles btnFindPathToES172U_KVIT.Click
        Dim Path As String = tbPathToES172U_KVIT.Text.Trim
        If Path.Length > 0 Then
            If Mid(Path, Len(Path), 1) = "\" Then Path = Mid(Path, 1, Len(Path) - 1)
            Try
                If Len(Trim((Dir(Path, vbDirectory)))) Then FolderBrowserDialog1.SelectedPath = Path
            Catch ex As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToES172U_KVIT.Text = FolderBrowserDialog1.SelectedPath
        End If
        ' The shared dialog is disposed here as well, after the result has been copied into
        ' tbPathToES172U_KVIT.
        FolderBrowserDialog1.Dispose()
    End Sub

End Class

' Lets the user pick a folder for each path text box on the form through one shared
' FolderBrowserDialog1. Every click handler follows the same steps: it takes its text box's
' trimmed text, drops one trailing backslash, and opens the dialog at that folder if Dir finds it.
' An empty box clears the starting folder instead. Only an OK result writes the chosen folder back
' into the same text box, so Cancel leaves the text as it was. All handlers share
' FolderBrowserDialog1, so a path that is not found or raises an error leaves SelectedPath at its
' previous value, which may have been set by another handler.
Imports System.Math
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCCAS.Bank
Imports BCCAS.Bank.BankLib


Partial Public Class FrmTunerDir
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Every other handler in this file repeats these steps with its own text box, so a change to
    ''' the pattern has to be made in each of them.
    ''' </summary>
    Private Sub btnFindPathF664_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathF664.Click
        ' Holds the candidate starting folder. It is never written back to tbPathF664, which keeps
        ' the user's own text unless the dialog returns OK.
        Dim s As String

        s = tbPathF664.Text.Trim
        ' Whitespace-only text trims to length 0 and takes the Else branch, which clears the
        ' dialog's starting folder.
        If s.Length > 0 Then
            ' Mid with start Len(s) and length 1 reads the last character. Only one backslash is
            ' removed, so "D:\Out\\" becomes "D:\Out\".
            If Mid(s, Len(s), 1) = "\" Then
                ' Without the trailing separator, Dir matches the folder itself by name: "D:\Out\"
                ' becomes "D:\Out" and Dir returns "Out" when that folder exists.
                s = Mid(s, 1, Len(s) - 1)
            End If
            ' Dir raises an exception for a malformed path. The empty Catch swallows it, so the
            ' dialog still opens, just without a new starting folder.
            Try
                ' Dir returns the matched name, or an empty string when nothing matches, and Trim
                ' and Len turn that into a found/not-found test.
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    ' Only a path that Dir found becomes the starting folder. Otherwise
                    ' SelectedPath keeps whatever it held before this click.
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            ' Clearing the start folder here keeps an empty box from opening the dialog at a
            ' folder left by an earlier handler.
            FolderBrowserDialog1.SelectedPath = ""
        End If
        ' ShowDialog blocks until the user closes the dialog, and only an OK result counts as a
        ' choice.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            ' Cancel or closing the dialog skips this assignment, so the box keeps its text
            ' exactly as typed, including any trailing backslash or spaces.
            tbPathF664.Text = FolderBrowserDialog1.SelectedPath
        End If
        ' Dispose runs after every showing, and each handler then sets properties on the same
        ' FolderBrowserDialog1 instance and shows it again.
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps as the tbPathF664 handler, reading and writing tbPathF402.
    ''' </summary>
    Private Sub btnFindPathF402_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathF402.Click
        Dim s As String

        s = tbPathF402.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                ' A Dir result of only spaces would count as not found here, because Trim runs
                ' before Len.
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathF402.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps as the tbPathF664 handler, for tbPathToSELNEZO.
    ''' </summary>
    Private Sub btnFindPathToSELNEZO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToSELNEZO.Click
        Dim s As String

        ' Both the starting folder and the result use tbPathToSELNEZO, so the box is its own
        ' source and target.
        s = tbPathToSELNEZO.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            ' An empty box gives the dialog no starting folder, the same as in the other handlers.
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathToSELNEZO.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps as the tbPathF664 handler, for tbPathFromSELNEZO.
    ''' </summary>
    Private Sub btnFindPathFromSELNEZO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathFromSELNEZO.Click
        Dim s As String

        ' The text box read here is the same one written back after OK, tbPathFromSELNEZO.
        s = tbPathFromSELNEZO.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            ' An empty or whitespace-only box gives the dialog no starting folder.
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathFromSELNEZO.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps for tbPathTemplate: the dialog opens at the folder in that box if Dir finds it.
    ''' </summary>
    Private Sub btnFindPathTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathTemplate.Click
        Dim s As String

        s = tbPathTemplate.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathTemplate.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps for tbPathLetters.
    ''' </summary>
    Private Sub btnFindPathLetters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathLetters.Click
        Dim s As String

        s = tbPathLetters.Text.Trim
        If s.Length > 0 Then
            ' A box holding only "\" becomes an empty string at this point and still goes on to
            ' Dir. It does not take the Else branch that handles an empty box.
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathLetters.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' The Handles clause, not the method name, ties this handler to btnFindPathToESC4512U. It
    ''' reads and writes tbPathToESC4512U.
    ''' </summary>
    Private Sub btnFindPathToFTS364P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToESC4512U.Click
        Dim s As String

        s = tbPathToESC4512U.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathToESC4512U.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' The Handles clause ties this handler to btnFindPathToESC4512U_KVIT, whatever the method name
    ''' says. Its box is tbPathToESC4512U_KVIT.
    ''' </summary>
    Private Sub btnFindPathFromFTS364P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToESC4512U_KVIT.Click
        Dim s As String

        s = tbPathToESC4512U_KVIT.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathToESC4512U_KVIT.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Bound through Handles to btnFindPathToESC4512U_KA_Secret. It fills
    ''' tbPathToESC4512U_KA_Secret with the chosen folder.
    ''' </summary>
    Private Sub btnFindPathToFTS364P_KA_Secret_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToESC4512U_KA_Secret.Click
        Dim s As String

        s = tbPathToESC4512U_KA_Secret.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathToESC4512U_KA_Secret.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Bound through Handles to btnFindPathToESC4512U_ARJ. Its box is tbPathToESC4512U_ARJ.
    ''' </summary>
    Private Sub btnFindPathToFTS364P_ARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToESC4512U_ARJ.Click
        Dim s As String

        s = tbPathToESC4512U_ARJ.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathToESC4512U_ARJ.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps for tbPathToFTS_1459PP_KVIT, whose button name matches the method name.
    ''' </summary>
    Private Sub btnFindPathToFTS_1459PP_KVIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToFTS_1459PP_KVIT.Click
        Dim s As String

        s = tbPathToFTS_1459PP_KVIT.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathToFTS_1459PP_KVIT.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps for tbPathFromFTS_1459PP_EM.
    ''' </summary>
    Private Sub btnFindPathFromFTS_1459PP_EM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathFromFTS_1459PP_EM.Click
        Dim s As String

        s = tbPathFromFTS_1459PP_EM.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                ' When Dir does not find the path, the dialog opens wherever SelectedPath was last
                ' left, possibly by another button's handler.
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathFromFTS_1459PP_EM.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' The Handles clause ties this handler to btnFindPathToFTS_1459PP_ARJ_KVIT, and it works on
    ''' tbPathToFTS_1459PP_ARJ_KVIT.
    ''' </summary>
    Private Sub btnFindPathToFTS_1459PP_ARJ_EM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToFTS_1459PP_ARJ_KVIT.Click
        Dim s As String

        s = tbPathToFTS_1459PP_ARJ_KVIT.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathToFTS_1459PP_ARJ_KVIT.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps for tbPathFromFTS_1459PP_UVED.
    ''' </summary>
    Private Sub btnFindPathFromFTS_1459PP_UVED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathFromFTS_1459PP_UVED.Click
        Dim s As String

        s = tbPathFromFTS_1459PP_UVED.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathFromFTS_1459PP_UVED.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps for tbPathFromFTS_1459PP_ARJ_EM.
    ''' </summary>
    Private Sub btnFindPathFromFTS_1459PP_ARJ_EM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathFromFTS_1459PP_ARJ_EM.Click
        Dim s As String

        s = tbPathFromFTS_1459PP_ARJ_EM.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathFromFTS_1459PP_ARJ_EM.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps for tbPathToFTS_1459PP_KVIT_Secret. The box holds a folder path chosen in the
    ''' dialog, like every other box here.
    ''' </summary>
    Private Sub btnFindPathToFTS_1459PP_KVIT_Secret_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToFTS_1459PP_KVIT_Secret.Click
        Dim s As String

        s = tbPathToFTS_1459PP_KVIT_Secret.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathToFTS_1459PP_KVIT_Secret.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps for tbPathToFTS_347PP_KVIT.
    ''' </summary>
    Private Sub btnFindPathToFTS_347PP_KVIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToFTS_347PP_KVIT.Click
        Dim s As String

        s = tbPathToFTS_347PP_KVIT.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathToFTS_347PP_KVIT.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps for tbPathFromFTS_347PP_EM.
    ''' </summary>
    Private Sub btnFindPathFromFTS_347PP_EM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathFromFTS_347PP_EM.Click
        Dim s As String

        s = tbPathFromFTS_347PP_EM.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            ' The selected folder replaces the whole box text. Nothing from the trimmed copy in s
            ' is kept.
            tbPathFromFTS_347PP_EM.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Bound through Handles to btnFindPathToFTS_347PP_ARJ_KVIT. It reads and writes
    ''' tbPathToFTS_347PP_ARJ_KVIT.
    ''' </summary>
    Private Sub btnFindPathToFTS_347PP_ARJ_EM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToFTS_347PP_ARJ_KVIT.Click
        Dim s As String

        s = tbPathToFTS_347PP_ARJ_KVIT.Text.Trim
        If s.Length > 0 Then
            If Mid(s, Len(s), 1) = "\" Then
                s = Mid(s, 1, Len(s) - 1)
            End If
            Try
                If Len(Trim(Dir(s, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathToFTS_347PP_ARJ_KVIT.Text = FolderBrowserDialog1.SelectedPath
        End If
        ' As in every handler, the shared dialog is disposed once this click is done, whether the
        ' user chose a folder or cancelled.
        FolderBrowserDialog1.Dispose()
    End Sub

#End Region

End Class

' Folder-picker click handlers for the directory settings tab: each button opens the shared
' FolderBrowserDialog1, seeded from its paired text box, and on OK writes the chosen folder back
' into that same box. The three VBK request handlers pass the box text straight to the dialog and
' strip trailing backslashes and spaces from the result. All other handlers trim the text, drop
' one trailing backslash and seed the dialog only when Dir finds a match, so a path that is not
' found leaves the dialog's current SelectedPath in place. Their result is stored as returned.
' Every handler from the ECC 4512U one through the ESPD 4498U one calls Dispose on the dialog
' after showing it; the five after it do not.
Partial Public Class FrmTunerDir
    Inherits System.Windows.Forms.Form

#Region "Tab3, открытие доступа к коталогам"
    ''' <summary>
    ''' The box text is handed to the dialog unchecked and untrimmed, so no existence test happens
    ''' here, unlike in the handlers further down.
    ''' </summary>
    Private Sub btnPathToVBKRequest_Click(sender As System.Object, e As System.EventArgs) Handles btnPathToVBKRequest.Click
        FolderBrowserDialog1.SelectedPath = tbPathToVBKRequest.Text
        ' On OK every trailing backslash and space is removed from the end, so a selection of
        ' "D:\Req\ " is stored as "D:\Req", and a drive root "C:\" is stored as "C:"; on Cancel
        ' the box keeps its old text.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then tbPathToVBKRequest.Text = FolderBrowserDialog1.SelectedPath.TrimEnd("\"c, " "c)
    End Sub
    ''' <summary>
    ''' Same seed-and-trim steps as the VBK request handler above, bound to the KA text box.
    ''' </summary>
    Private Sub btnPathToVBKRequest_KA_Click(sender As System.Object, e As System.EventArgs) Handles btnPathToVBKRequest_KA.Click
        FolderBrowserDialog1.SelectedPath = tbPathToVBKRequest_KA.Text
        ' The trimmed result replaces the KA box text only when the user confirms with OK.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then tbPathToVBKRequest_KA.Text = FolderBrowserDialog1.SelectedPath.TrimEnd("\"c, " "c)
    End Sub
    ''' <summary>
    ''' Same seed-and-trim steps again, bound to the ARJ text box.
    ''' </summary>
    Private Sub btnPathToVBKRequest_ARJ_Click(sender As System.Object, e As System.EventArgs) Handles btnPathToVBKRequest_ARJ.Click
        FolderBrowserDialog1.SelectedPath = tbPathToVBKRequest_ARJ.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then tbPathToVBKRequest_ARJ.Text = FolderBrowserDialog1.SelectedPath.TrimEnd("\"c, " "c)
    End Sub
    ''' <summary>
    ''' Template for all the checked handlers below: normalise the box text, seed the dialog only
    ''' when Dir finds the path, show the dialog, then copy the selection back.
    ''' </summary>
    Private Sub btnFindPathToEСC4512U_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPathToEСC4512U.Click
        ' Trim removes surrounding spaces first, so a box holding only blanks counts as empty in
        ' the next test.
        Dim path As String = tbPathToECC4512U.Text.Trim
        If path.Length > 0 Then
            ' Only one trailing backslash is dropped: "C:\Data\" becomes "C:\Data", while
            ' "C:\Data\\" becomes "C:\Data\".
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                ' With vbDirectory, Dir returns a non-empty name when a directory or a plain file
                ' matches. If nothing matches, or Dir throws on a malformed path and the exception
                ' is swallowed, SelectedPath is not assigned and keeps whatever value the dialog
                ' already had.
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            ' An empty box clears the dialog's start folder, so a path left from an earlier click
            ' is not shown.
            FolderBrowserDialog1.SelectedPath = ""
        End If
        ' The text box changes only on OK; Cancel leaves the typed path as it was, even when it
        ' did not pass the Dir check.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The selection is stored as the dialog returns it, without the TrimEnd applied by the
            ' VBK request handlers.
            tbPathToECC4512U.Text = FolderBrowserDialog1.SelectedPath
        End If
        ' Dispose is called after every showing; the same FolderBrowserDialog1 field is used again
        ' by the next click on any button.
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same checked pattern, reading and writing the ECC 4512U KA Secret text box.
    ''' </summary>
    Private Sub btnFindPathToECC4512U_KA_Secret_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPathToECC4512U_KA_Secret.Click
        Dim path As String = tbPathToECC4512U_KA_Secret.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToECC4512U_KA_Secret.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same checked pattern, reading and writing the ECC 4512U ARJ text box.
    ''' </summary>
    Private Sub btnFindPathToECC4512U_ARJ_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPathToECC4512U_ARJ.Click
        Dim path As String = tbPathToECC4512U_ARJ.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToECC4512U_ARJ.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same checked pattern for the ESC 4512U UVED box; ESC here and ECC in the next handler refer
    ''' to two separate text boxes.
    ''' </summary>
    Private Sub btnFindPathToESC4512U_UVED_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPathToESC4512U_UVED.Click
        Dim path As String = tbPathToESC4512U_UVED.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToESC4512U_UVED.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same checked pattern, reading and writing the ECC 4512U UVED text box.
    ''' </summary>
    Private Sub btnFindPathToECC4512U_UVED_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPathToECC4512U_UVED.Click
        Dim path As String = tbPathToECC4512U_UVED.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToECC4512U_UVED.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same checked pattern, reading and writing the ECC 4512U KVIT text box.
    ''' </summary>
    Private Sub btnFindPathToECC4512U_KVIT_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPathToECC4512U_KVIT.Click
        Dim path As String = tbPathToECC4512U_KVIT.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToECC4512U_KVIT.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same checked pattern, reading and writing the ECK 4512U text box; the ECK handlers mirror
    ''' the ECC ones above.
    ''' </summary>
    Private Sub btnFindPathToECK4512U_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPathToECK4512U.Click
        Dim path As String = tbPathToECK4512U.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToECK4512U.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same checked pattern, reading and writing the ECK 4512U KA Secret text box.
    ''' </summary>
    Private Sub btnFindPathToECK4512U_KA_Secret_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPathToECK4512U_KA_Secret.Click
        Dim path As String = tbPathToECK4512U_KA_Secret.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToECK4512U_KA_Secret.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same checked pattern, reading and writing the ECK 4512U ARJ text box.
    ''' </summary>
    Private Sub btnFindPathToECK4512U_ARJ_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPathToECK4512U_ARJ.Click
        Dim path As String = tbPathToECK4512U_ARJ.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToECK4512U_ARJ.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same checked pattern for the ESK 4512U UVED box, which is separate from the ECK UVED box
    ''' handled next.
    ''' </summary>
    Private Sub btnFindPathToESK4512U_UVED_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPathToESK4512U_UVED.Click
        Dim path As String = tbPathToESK4512U_UVED.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToESK4512U_UVED.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same checked pattern, reading and writing the ECK 4512U UVED text box.
    ''' </summary>
    Private Sub btnFindPathToECK4512U_UVED_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPathToECK4512U_UVED.Click
        Dim path As String = tbPathToECK4512U_UVED.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToECK4512U_UVED.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same checked pattern, reading and writing the ECK 4512U KVIT text box.
    ''' </summary>
    Private Sub btnFindPathToECK4512U_KVIT_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPathToECK4512U_KVIT.Click
        Dim path As String = tbPathToECK4512U_KVIT.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToECK4512U_KVIT.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same checked pattern for the ESPD 4498U box; the Click event here is raised by the control
    ''' named tbFindPathToESPD4498U.
    ''' </summary>
    Private Sub tbFindPathToESPD4498U_Click(sender As System.Object, e As System.EventArgs) Handles tbFindPathToESPD4498U.Click
        Dim path As String = tbPathToESPD4498U.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToESPD4498U.Text = FolderBrowserDialog1.SelectedPath
        End If
        ' This is the last handler in the file that calls Dispose after showing the dialog.
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same checked pattern for the 4498U ES archive box, but with no Dispose call after the dialog
    ''' closes.
    ''' </summary>
    Private Sub btnFindPathToARJ4498U_ES_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPathToARJ4498U_ES.Click
        Dim path As String = tbPathToARJ4498U_ES.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' On OK the selection is copied into the box unchanged, as in the other checked
            ' handlers.
            tbPathToARJ4498U_ES.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' Same checked pattern, without Dispose, reading and writing the 4498U ESPD archive text box.
    ''' </summary>
    Private Sub btnFindPathToARJ4498U_ESPD_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPathToARJ4498U_ESPD.Click
        Dim path As String = tbPathToARJ4498U_ESPD.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToARJ4498U_ESPD.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' Same checked pattern, without Dispose, for the ES 4498U IZV box; its Click event comes from
    ''' the control named tbFindPathToES4498U_IZV.
    ''' </summary>
    Private Sub tbFindPathToES4498U_IZV_Click(sender As System.Object, e As System.EventArgs) Handles tbFindPathToES4498U_IZV.Click
        Dim path As String = tbPathToES4498U_IZV.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToES4498U_IZV.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' Same checked pattern, without Dispose, reading and writing the ES 4498U IZV archive text
    ''' box.
    ''' </summary>
    Private Sub tbFindPathToARJ_ES4498U_IZV_Click(sender As System.Object, e As System.EventArgs) Handles tbFindPathToARJ_ES4498U_IZV.Click
        Dim path As String = tbPathToARJ_ES4498U_IZV.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToARJ_ES4498U_IZV.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' Same checked pattern, without Dispose, reading and writing the VBK 4498U IZV archive text
    ''' box.
    ''' </summary>
    Private Sub tbFindPathToARJ_VBK4498U_IZV_Click(sender As System.Object, e As System.EventArgs) Handles tbFindPathToARJ_VBK4498U_IZV.Click
        Dim path As String = tbPathToARJ_VBK4498U_IZV.Text.Trim
        If path.Length > 0 Then
            If Mid(path, Len(path), 1) = "\" Then path = Mid(path, 1, Len(path) - 1)
            Try
                If Len(Trim(Dir(path, vbDirectory))) <> 0 Then FolderBrowserDialog1.SelectedPath = path
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToARJ_VBK4498U_IZV.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
#End Region
End Class

' Lets the user pick folders for a set of path text boxes, and moves focus between those boxes
' when Enter is pressed. Each browse handler trims its box's text and drops one trailing
' backslash. It preselects that folder in the shared FolderBrowserDialog1 only when Dir confirms
' the folder exists, and an OK result writes the chosen folder back into the same box. The KeyDown
' handlers either jump to a fixed next box, forming chains and closed loops, or step through tab
' order with SelectNextControl. One dialog instance serves every browse button, so its
' SelectedPath carries over from one click to the next.
Imports BCCAS.Data

Partial Public Class FrmTunerDir
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Browse handler for tbPathToARJ_ESPD4498U_IZV. The same trim, strip, check and show steps
    ''' recur in every browse handler below, which differ only in the text box they read and write.
    ''' </summary>
    Private Sub tbFindPathToARJ_ESPD4498U_IZV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFindPathToARJ_ESPD4498U_IZV.Click
        ' Trim drops surrounding spaces, so a box holding only blanks takes the empty branch
        ' below.
        Dim s_ As String = tbPathToARJ_ESPD4498U_IZV.Text.Trim()
        If s_.Length > 0 Then
            ' Mid is 1-based, so Mid(s_, Len(s_), 1) is the last character. For "C:\Data\" (length
            ' 8) it is "\", and the next line keeps the first 7 characters, "C:\Data". Only one
            ' trailing backslash is removed per click.
            If Mid(s_, Len(s_), 1) = "\" Then
                s_ = Mid(s_, 1, Len(s_) - 1)
            End If
            ' Any exception raised by Dir, for example on a malformed path, is swallowed, and the
            ' dialog still opens with whatever selection it already had.
            Try
                ' Dir with vbDirectory returns the matched name, or an empty string when nothing
                ' matches, so a nonzero trimmed length means the folder was found. When it is not
                ' found, SelectedPath keeps the value left by an earlier browse on the shared
                ' dialog.
                If Len(Trim(Dir(s_, vbDirectory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s_
                End If
            Catch ex As Exception
            End Try
        Else
            ' An empty box clears the selection, so the dialog does not open on a folder that was
            ' picked for a different box.
            FolderBrowserDialog1.SelectedPath = ""
        End If
        ' Only OK copies SelectedPath into the box. Cancel or closing the dialog leaves the box's
        ' existing text untouched.
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tbPathToARJ_ESPD4498U_IZV.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Browse handler for tbPathToZAPROS788P, using the same sequence as the handler above.
    ''' </summary>
    Private Sub btnFindPathToZAPROS788P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToZAPROS788P.Click
        Dim s_ As String = tbPathToZAPROS788P.Text.Trim()
        If s_.Length > 0 Then
            If Mid(s_, Len(s_), 1) = "\" Then
                ' A box holding just "\" becomes an empty string here, and that empty string is
                ' still passed to Dir below.
                s_ = Mid(s_, 1, Len(s_) - 1)
            End If
            Try
                If Len(Trim(Dir(s_, vbDirectory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s_
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tbPathToZAPROS788P.Text = FolderBrowserDialog1.SelectedPath
        End If
        ' Dispose runs only after SelectedPath has been copied into the box, so the chosen path is
        ' already saved. Later clicks still reach the dialog through the FolderBrowserDialog1
        ' field.
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browse handler for tbPathToZAPROS788P_KA_Secret, using the same sequence.
    ''' </summary>
    Private Sub btnFindPathToZAPROS788P_KA_Secret_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToZAPROS788P_KA_Secret.Click
        Dim s_ As String = tbPathToZAPROS788P_KA_Secret.Text.Trim()
        If s_.Length > 0 Then
            If Mid(s_, Len(s_), 1) = "\" Then
                s_ = Mid(s_, 1, Len(s_) - 1)
            End If
            Try
                ' If "D:\Out" does not exist, Dir returns an empty string, the length test gives
                ' 0, and the dialog opens on its previous selection rather than on the typed path.
                If Len(Trim(Dir(s_, vbDirectory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s_
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tbPathToZAPROS788P_KA_Secret.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browse handler for tbPathToZAPROS788P_ARJ, using the same sequence.
    ''' </summary>
    Private Sub btnFindPathToZAPROS788P_ARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToZAPROS788P_ARJ.Click
        Dim s_ As String = tbPathToZAPROS788P_ARJ.Text.Trim()
        If s_.Length > 0 Then
            If Mid(s_, Len(s_), 1) = "\" Then
                s_ = Mid(s_, 1, Len(s_) - 1)
            End If
            Try
                ' The check is made on the stripped path, so "C:\Data\" and "C:\Data" seed the
                ' dialog the same way.
                If Len(Trim(Dir(s_, vbDirectory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s_
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tbPathToZAPROS788P_ARJ.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browse handler for tbPathToZAPROS788P_UVED, using the same sequence.
    ''' </summary>
    Private Sub btnFindPathToZAPROS788P_UVED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToZAPROS788P_UVED.Click
        Dim s_ As String = tbPathToZAPROS788P_UVED.Text.Trim()
        If s_.Length > 0 Then
            If Mid(s_, Len(s_), 1) = "\" Then
                s_ = Mid(s_, 1, Len(s_) - 1)
            End If
            Try
                If Len(Trim(Dir(s_, vbDirectory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s_
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The box receives the dialog's path exactly as returned. The trailing-backslash strip
            ' applies only to the value used to seed the dialog.
            tbPathToZAPROS788P_UVED.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browse handler for tbPathToZAPROS788P_DT, using the same sequence.
    ''' </summary>
    Private Sub btnFindPathToZAPROS788P_DT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToZAPROS788P_DT.Click
        Dim s_ As String = tbPathToZAPROS788P_DT.Text.Trim()
        If s_.Length > 0 Then
            If Mid(s_, Len(s_), 1) = "\" Then
                s_ = Mid(s_, 1, Len(s_) - 1)
            End If
            Try
                If Len(Trim(Dir(s_, vbDirectory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s_
                End If
            Catch ex As Exception
            End Try
        Else
            ' Clearing here also wipes any path the dialog carried over from another browse
            ' button.
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tbPathToZAPROS788P_DT.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browse handler for tbPathToES788P, using the same sequence.
    ''' </summary>
    Private Sub btnFindPathToES788P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToES788P.Click
        Dim s_ As String = tbPathToES788P.Text.Trim()
        If s_.Length > 0 Then
            If Mid(s_, Len(s_), 1) = "\" Then
                s_ = Mid(s_, 1, Len(s_) - 1)
            End If
            Try
                If Len(Trim(Dir(s_, vbDirectory))) <> 0 Then
                    ' Only this assignment seeds the dialog from the box. Every other route leaves
                    ' the previous SelectedPath in place, except the empty-box branch.
                    FolderBrowserDialog1.SelectedPath = s_
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tbPathToES788P.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browse handler for tbPathToES788P_KA_Secret, using the same sequence.
    ''' </summary>
    Private Sub btnFindPathToES788P_KA_Secret_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToES788P_KA_Secret.Click
        Dim s_ As String = tbPathToES788P_KA_Secret.Text.Trim()
        If s_.Length > 0 Then
            If Mid(s_, Len(s_), 1) = "\" Then
                s_ = Mid(s_, 1, Len(s_) - 1)
            End If
            Try
                If Len(Trim(Dir(s_, vbDirectory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s_
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tbPathToES788P_KA_Secret.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browse handler for tbPathToES788P_ARJ, using the same sequence.
    ''' </summary>
    Private Sub btnFindPathToES788P_ARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToES788P_ARJ.Click
        Dim s_ As String = tbPathToES788P_ARJ.Text.Trim()
        If s_.Length > 0 Then
            If Mid(s_, Len(s_), 1) = "\" Then
                s_ = Mid(s_, 1, Len(s_) - 1)
            End If
            Try
                If Len(Trim(Dir(s_, vbDirectory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s_
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tbPathToES788P_ARJ.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browse handler for tbPathToES788P_UVED, using the same sequence.
    ''' </summary>
    Private Sub btnFindPathToES788P_UVED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToES788P_UVED.Click
        Dim s_ As String = tbPathToES788P_UVED.Text.Trim()
        If s_.Length > 0 Then
            If Mid(s_, Len(s_), 1) = "\" Then
                s_ = Mid(s_, 1, Len(s_) - 1)
            End If
            Try
                If Len(Trim(Dir(s_, vbDirectory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s_
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tbPathToES788P_UVED.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Browse handler for tbPathToES788P_KVIT, using the same sequence.
    ''' </summary>
    Private Sub btnFindPathToES788P_KVIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathToES788P_KVIT.Click
        Dim s_ As String = tbPathToES788P_KVIT.Text.Trim()
        If s_.Length > 0 Then
            If Mid(s_, Len(s_), 1) = "\" Then
                s_ = Mid(s_, 1, Len(s_) - 1)
            End If
            Try
                If Len(Trim(Dir(s_, vbDirectory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s_
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tbPathToES788P_KVIT.Text = FolderBrowserDialog1.SelectedPath
        End If
        ' As in the other ES and ZAPROS handlers, the dialog is disposed only after its result has
        ' been read.
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Chr(13) is the carriage return that Enter produces as a character. Marking it handled stops
    ''' further default processing of that key press for this event.
    ''' </summary>
    Private Sub FrmTuner_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Closes the form. The path text boxes are neither read nor changed here.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' tbPathProtokol, tbPathTemp and tbPathQuery form a loop of three: Enter in Protokol goes to
    ''' Temp, Temp goes to Query, and Query goes back to Protokol. These Focus-based handlers do not
    ''' set e.Handled.
    ''' </summary>
    Private Sub tbPathProtokol_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathProtokol.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathTemp.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves along tbPathF665, tbPathF664, tbPathF402 and tbPathCentralBank, and the chain
    ''' stops at tbPathToVBKRequest.
    ''' </summary>
    Private Sub tbPathF665_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathF665.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathF664.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Last step of the F665 chain, leading into tbPathToVBKRequest.
    ''' </summary>
    Private Sub tbPathCentralBank_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathCentralBank.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathToVBKRequest.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Middle step of the Protokol, Temp and Query loop.
    ''' </summary>
    Private Sub tbPathTemp_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathTemp.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathQuery.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Closes the three-box loop by returning to tbPathProtokol.
    ''' </summary>
    Private Sub tbPathQuery_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathQuery.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathProtokol.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Step from F402 to tbPathCentralBank in the F665 chain.
    ''' </summary>
    Private Sub tbPathF402_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathF402.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathCentralBank.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Step from F664 to F402 in the F665 chain.
    ''' </summary>
    Private Sub tbPathF664_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathF664.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathF402.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This is part of a closed loop of four: tbPathToSELNEZO -&gt; tbPathFromSELNEZO -&gt;
    ''' tbPathTemplate -&gt; tbPathLetters -&gt; back to tbPathToSELNEZO.
    ''' </summary>
    Private Sub tbPathToSELNEZO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToSELNEZO.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathFromSELNEZO.Focus()
        End If
    End Sub
    Private Sub tbPathFromSELNEZO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathFromSELNEZO.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathTemplate.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The handler name says tbPathToTemplate, but the Handles clause wires it to tbPathTemplate,
    ''' and that clause decides which box triggers it.
    ''' </summary>
    Private Sub tbPathToTemplate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathTemplate.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathLetters.Focus()
        End If
    End Sub
    Private Sub tbPathLetters_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathLetters.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathToSELNEZO.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired only to tbPathToESC4512U. Handled is set first so
    ''' the text box does not process the Enter itself.
    ''' </summary>
    Private Sub tbPathToFTS364P_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        tbPathToESC4512U.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' The arguments move forward, visit only tab-stop controls, include controls nested in
            ' containers, and wrap to the first control after the last. The next box therefore
            ' depends on the TabIndex values set on the controls.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Wired to tbPathToES4498U whatever its name suggests. Enter advances by tab order, in the
    ''' same way as the handler above.
    ''' </summary>
    Private Sub tbPathTo_ES_308P_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        tbPathToES4498U.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves two boxes. Because sender is whichever box received the key, tab order
    ''' advances from that box.
    ''' </summary>
    Private Sub tbPathTo_VBK_308P_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        tbPathToVBK4498U.KeyDown, tbgPathToVBK4498U.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Also shared by two boxes, tbPathToARJ4498U_VBK and tbPathTo_ARJ_308P, and advances from the
    ''' sender in the same way.
    ''' </summary>
    Private Sub tbPathTo_ARJ_308P_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        tbPathToARJ4498U_VBK.KeyDown, tbPathTo_ARJ_308P.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    ''' <summary>
    ''' Wired to tbPathToESC4512U_KA_Secret and advances by tab order.
    ''' </summary>
    Private Sub tbPathToFTS364P_KA_Secret_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToESC4512U_KA_Secret.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Wired to tbPathToESC4512U_KVIT despite the FromFTS364P name.
    ''' </summary>
    Private Sub tbPathFromFTS364P_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToESC4512U_KVIT.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Wired to tbPathToESC4512U_ARJ and advances by tab order.
    ''' </summary>
    Private Sub tbPathToFTS364P_ARJ_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToESC4512U_ARJ.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The 1459PP boxes chain in this order: ARJ_EM, EM, KVIT, KVIT_Secret, ARJ_KVIT, UVED. From
    ''' UVED the chain exits to tbPathToESC4512U.
    ''' </summary>
    Private Sub tbPathFromFTS_1459PP_EM_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathFromFTS_1459PP_EM.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathToFTS_1459PP_KVIT.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Step from KVIT_Secret to ARJ_KVIT in the 1459PP chain.
    ''' </summary>
    Private Sub tbPathToFTS_1459PP_KVIT_Secret_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToFTS_1459PP_KVIT_Secret.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathToFTS_1459PP_ARJ_KVIT.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Step from ARJ_KVIT to UVED in the 1459PP chain.
    ''' </summary>
    Private Sub tbPathToFTS_1459PP_ARJ_KVIT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToFTS_1459PP_ARJ_KVIT.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathFromFTS_1459PP_UVED.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Leaves the 1459PP chain for tbPathToESC4512U, which then continues by tab order through its
    ''' own handler.
    ''' </summary>
    Private Sub tbPathFromFTS_1459PP_UVED_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathFromFTS_1459PP_UVED.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathToESC4512U.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Entry point of the 1459PP chain.
    ''' </summary>
    Private Sub tbPathFromFTS_1459PP_ARJ_EM_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathFromFTS_1459PP_ARJ_EM.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathFromFTS_1459PP_EM.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Step from KVIT to KVIT_Secret in the 1459PP chain.
    ''' </summary>
    Private Sub tbPathToFTS_1459PP_KVIT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToFTS_1459PP_KVIT.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathToFTS_1459PP_KVIT_Secret.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The 347PP boxes follow the same order as the 1459PP ones: ARJ_EM, EM, KVIT, KVIT_Secret,
    ''' ARJ_KVIT, UVED.
    ''' </summary>
    Private Sub tbPathFromFTS_347PP_EM_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathFromFTS_347PP_EM.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathToFTS_347PP_KVIT.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Step from KVIT_Secret to ARJ_KVIT in the 347PP chain.
    ''' </summary>
    Private Sub tbPathToFTS_347PP_KVIT_Secret_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToFTS_347PP_KVIT_Secret.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathToFTS_347PP_ARJ_KVIT.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Step from ARJ_KVIT to UVED in the 347PP chain.
    ''' </summary>
    Private Sub tbPathToFTS_347PP_ARJ_KVIT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToFTS_347PP_ARJ_KVIT.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathFromFTS_347PP_UVED.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The 347PP chain also ends at tbPathToESC4512U, so the 347PP and 1459PP chains both lead to
    ''' the same box.
    ''' </summary>
    Private Sub tbPathFromFTS_347PP_UVED_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathFromFTS_347PP_UVED.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathToESC4512U.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Entry point of the 347PP chain.
    ''' </summary>
    Private Sub tbPathFromFTS_347PP_ARJ_EM_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathFromFTS_347PP_ARJ_EM.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathFromFTS_347PP_EM.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Step from KVIT to KVIT_Secret in the 347PP chain.
    ''' </summary>
    Private Sub tbPathToFTS_347PP_KVIT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToFTS_347PP_KVIT.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathToFTS_347PP_KVIT_Secret.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter jumps from tbPathFromFNS211PR to tbPathToESK4512U, which then advances by tab order.
    ''' </summary>
    Private Sub tbPathFromFNS211PR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathFromFNS211PR.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPathToESK4512U.Focus()
        End If
    End Sub

    ''' <summary>
    ''' From here on, each handler serves a single box and advances by tab order. Changing TabIndex
    ''' values therefore changes where Enter leads from these boxes.
    ''' </summary>
    Private Sub tbPathToECC4512U_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToECC4512U.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab-order step for tbPathToECC4512U_KA_Secret.
    ''' </summary>
    Private Sub tbPathToECC4512U_KA_Secret_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToECC4512U_KA_Secret.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab-order step for tbPathToECC4512U_ARJ.
    ''' </summary>
    Private Sub tbPathToECC4512U_ARJ_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToECC4512U_ARJ.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab-order step for tbPathToESC4512U_UVED.
    ''' </summary>
    Private Sub tbPathToESC4512U_UVED_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToESC4512U_UVED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab-order step for tbPathToECC4512U_UVED.
    ''' </summary>
    Private Sub tbPathToECC4512U_UVED_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToECC4512U_UVED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab-order step for tbPathToECC4512U_KVIT.
    ''' </summary>
    Private Sub tbPathToECC4512U_KVIT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToECC4512U_KVIT.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab-order step for tbPathToESK4512U, which is also the target of the FNS211PR jump.
    ''' </summary>
    Private Sub tbPathToESK4512U_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToESK4512U.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab-order step for tbPathToECK4512U.
    ''' </summary>
    Private Sub tbPathToECK4512U_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToECK4512U.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab-order step for tbPathToESK4512U_KA_Secret.
    ''' </summary>
    Private Sub tbPathToESK4512U_KA_Secret_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToESK4512U_KA_Secret.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab-order step for tbPathToECK4512U_KA_Secret.
    ''' </summary>
    Private Sub tbPathToECK4512U_KA_Secret_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToECK4512U_KA_Secret.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab-order step for tbPathToESK4512U_ARJ.
    ''' </summary>
    Private Sub tbPathToESK4512U_ARJ_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToESK4512U_ARJ.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab-order step for tbPathToECK4512U_ARJ.
    ''' </summary>
    Private Sub tbPathToECK4512U_ARJ_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToECK4512U_ARJ.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab-order step for tbPathToESK4512U_UVED.
    ''' </summary>
    Private Sub tbPathToESK4512U_UVED_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToESK4512U_UVED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab-order step for tbPathToECK4512U_UVED.
    ''' </summary>
    Private Sub tbPathToECK4512U_UVED_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToECK4512U_UVED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab-order step for tbPathToESK4512U_KVIT. Because wrap is True, if this is the last tab
    ''' stop, Enter returns to the first one.
    ''' </summary>
    Private Sub tbPathToESK4512U_KVIT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToESK4512U_KVIT.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

End Class

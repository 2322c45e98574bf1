' Checks that every folder path typed into the settings form's many path text boxes exists on disk
' before the settings are accepted. CheckPathWorkDir walks the boxes in a fixed order and skips
' any box that is blank after trimming. It tests each remaining path, and at the first one that
' does not exist it shows a warning naming that path. It then brings forward the tab page that
' holds the box, puts the cursor in it and returns False, so no later box is examined on that
' pass. It returns True only when every non-blank box passes, and any runtime error during the
' checks is reported and also gives False.
Imports BCCAS
Imports VB = Microsoft.VisualBasic
Imports System.IO

Partial Public Class FrmTunerDir
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when all filled-in path boxes pass, and False at the first failure or on a
    ''' runtime error. When False comes from a failed check, a warning has already been shown and
    ''' the offending box has focus, so a caller can simply keep the form open. Two tests are mixed.
    ''' Most blocks use the Visual Basic Dir function, while the seven blocks from tbPathToFNS211PR
    ''' through tbPathToVBKRequest_ARJ use Directory.Exists from System.IO.
    ''' </summary>
    Private Function CheckPathWorkDir() As Boolean
        ' From here on, any exception raised by Dir, by the controls or by Message.Warning jumps
        ' to err_ instead of reaching the caller. This line must stay ahead of the first block so
        ' that every check is covered.
        On Error GoTo err_
        ' Each block follows this pattern. The trimmed text must be non-empty, and AndAlso ensures
        ' Dir is never called for a blank box. Dir returns the matching name, or an empty string
        ' when nothing matches, so a zero length means missing. For example, "  D:\Out  " trims to
        ' "D:\Out"; if that folder is absent, Dir returns "" and the block fires. A box holding
        ' only spaces trims to "" and is skipped. Because FileAttribute.Directory adds folders to
        ' the ordinary files Dir already matches, a path naming an existing file also passes this
        ' test.
        If tbPathProtokol.Text.Trim.Length > 0 AndAlso Dir(tbPathProtokol.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            ' The message shows the same trimmed text that was tested, so the user sees exactly
            ' the path that failed. Me.Text passes the form's caption as the second argument, and
            ' the same message text is used in every block.
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathProtokol.Text.Trim, Me.Text)
            ' The tab must be selected before Focus is called. A text box on a hidden tab page is
            ' not visible and cannot take focus, so reversing the two would leave the user on the
            ' wrong page with no cursor in the box. Exit Function returns the False assigned two
            ' lines up.
            tabTuner.SelectedTab = TabDirOther : tbPathProtokol.Focus() : Exit Function
        End If
        ' The blocks are not grouped by tab. This one switches to tabDirCB, while the first block
        ' and the blocks from tbPathTemp onward switch to TabDirOther. The user is therefore sent
        ' to the first failure in code order, not in on-screen order. Moving a block changes which
        ' box is reported when several paths are wrong.
        If tbPathF665.Text.Trim.Length > 0 AndAlso Dir(tbPathF665.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathF665.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirCB : tbPathF665.Focus() : Exit Function
        End If
        If tbPathF664.Text.Trim.Length > 0 AndAlso Dir(tbPathF664.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathF664.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirCB : tbPathF664.Focus() : Exit Function
        End If
        If tbPathF402.Text.Trim.Length > 0 AndAlso Dir(tbPathF402.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathF402.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirCB : tbPathF402.Focus() : Exit Function
        End If
        If tbPathCentralBank.Text.Trim.Length > 0 AndAlso Dir(tbPathCentralBank.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathCentralBank.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirCB : tbPathCentralBank.Focus() : Exit Function
        End If
        ' This box is checked after the four tabDirCB boxes even though it shares TabDirOther with
        ' tbPathProtokol. If tbPathProtokol and this box are both wrong, only tbPathProtokol is
        ' reported on this pass.
        If tbPathTemp.Text.Trim.Length > 0 AndAlso Dir(tbPathTemp.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathTemp.Text.Trim, Me.Text)
            tabTuner.SelectedTab = TabDirOther : tbPathTemp.Focus() : Exit Function
        End If
        If tbPathQuery.Text.Trim.Length > 0 AndAlso Dir(tbPathQuery.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathQuery.Text.Trim, Me.Text)
            tabTuner.SelectedTab = TabDirOther : tbPathQuery.Focus() : Exit Function
        End If
        ' From here through tbPathLetters, every failing box opens tabDirCLIENT. A new path box
        ' needs its own block naming its own tab page; otherwise the Focus call targets a control
        ' on a page the user cannot see.
        If tbPathToSELNEZO.Text.Trim.Length > 0 AndAlso Dir(tbPathToSELNEZO.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToSELNEZO.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirCLIENT : tbPathToSELNEZO.Focus() : Exit Function
        End If
        If tbPathFromSELNEZO.Text.Trim.Length > 0 AndAlso Dir(tbPathFromSELNEZO.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathFromSELNEZO.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirCLIENT : tbPathFromSELNEZO.Focus() : Exit Function
        End If
        If tbPathTemplate.Text.Trim.Length > 0 AndAlso Dir(tbPathTemplate.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathTemplate.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirCLIENT : tbPathTemplate.Focus() : Exit Function
        End If
        If tbPathLetters.Text.Trim.Length > 0 AndAlso Dir(tbPathLetters.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathLetters.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirCLIENT : tbPathLetters.Focus() : Exit Function
        End If
        ' The next twenty blocks all switch to tab4512U. The ten ESC/ECC boxes come first, then
        ' the ten ESK/ECK boxes, and for each suffix the ES box is checked before its EC
        ' counterpart.
        If tbPathToESC4512U.Text.Trim.Length > 0 AndAlso Dir(tbPathToESC4512U.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToESC4512U.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToESC4512U.Focus() : Exit Function
        End If
        If tbPathToECC4512U.Text.Trim.Length > 0 AndAlso Dir(tbPathToECC4512U.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToECC4512U.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToECC4512U.Focus() : Exit Function
        End If
        ' The suffix order is plain, _KA_Secret, _ARJ, _UVED, _KVIT, and the ESK/ECK half further
        ' down repeats the same order.
        If tbPathToESC4512U_KA_Secret.Text.Trim.Length > 0 AndAlso Dir(tbPathToESC4512U_KA_Secret.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToESC4512U_KA_Secret.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToESC4512U_KA_Secret.Focus() : Exit Function
        End If
        If tbPathToECC4512U_KA_Secret.Text.Trim.Length > 0 AndAlso Dir(tbPathToECC4512U_KA_Secret.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToECC4512U_KA_Secret.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToECC4512U_KA_Secret.Focus() : Exit Function
        End If
        If tbPathToESC4512U_ARJ.Text.Trim.Length > 0 AndAlso Dir(tbPathToESC4512U_ARJ.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToESC4512U_ARJ.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToESC4512U_ARJ.Focus() : Exit Function
        End If
        If tbPathToECC4512U_ARJ.Text.Trim.Length > 0 AndAlso Dir(tbPathToECC4512U_ARJ.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToECC4512U_ARJ.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToECC4512U_ARJ.Focus() : Exit Function
        End If
        If tbPathToESC4512U_UVED.Text.Trim.Length > 0 AndAlso Dir(tbPathToESC4512U_UVED.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToESC4512U_UVED.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToESC4512U_UVED.Focus() : Exit Function
        End If
        If tbPathToECC4512U_UVED.Text.Trim.Length > 0 AndAlso Dir(tbPathToECC4512U_UVED.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToECC4512U_UVED.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToECC4512U_UVED.Focus() : Exit Function
        End If
        If tbPathToESC4512U_KVIT.Text.Trim.Length > 0 AndAlso Dir(tbPathToESC4512U_KVIT.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToESC4512U_KVIT.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToESC4512U_KVIT.Focus() : Exit Function
        End If
        If tbPathToECC4512U_KVIT.Text.Trim.Length > 0 AndAlso Dir(tbPathToECC4512U_KVIT.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToECC4512U_KVIT.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToECC4512U_KVIT.Focus() : Exit Function
        End If
        ' This is the second half of the tab4512U run. A wrong ESC or ECC path above is always
        ' reported before any wrong ESK or ECK path here.
        If tbPathToESK4512U.Text.Trim.Length > 0 AndAlso Dir(tbPathToESK4512U.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToESK4512U.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToESK4512U.Focus() : Exit Function
        End If
        If tbPathToECK4512U.Text.Trim.Length > 0 AndAlso Dir(tbPathToECK4512U.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToECK4512U.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToECK4512U.Focus() : Exit Function
        End If
        If tbPathToESK4512U_KA_Secret.Text.Trim.Length > 0 AndAlso Dir(tbPathToESK4512U_KA_Secret.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToESK4512U_KA_Secret.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToESK4512U_KA_Secret.Focus() : Exit Function
        End If
        If tbPathToECK4512U_KA_Secret.Text.Trim.Length > 0 AndAlso Dir(tbPathToECK4512U_KA_Secret.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToECK4512U_KA_Secret.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToECK4512U_KA_Secret.Focus() : Exit Function
        End If
        If tbPathToESK4512U_ARJ.Text.Trim.Length > 0 AndAlso Dir(tbPathToESK4512U_ARJ.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToESK4512U_ARJ.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToESK4512U_ARJ.Focus() : Exit Function
        End If
        If tbPathToECK4512U_ARJ.Text.Trim.Length > 0 AndAlso Dir(tbPathToECK4512U_ARJ.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToECK4512U_ARJ.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToECK4512U_ARJ.Focus() : Exit Function
        End If
        If tbPathToESK4512U_UVED.Text.Trim.Length > 0 AndAlso Dir(tbPathToESK4512U_UVED.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToESK4512U_UVED.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToESK4512U_UVED.Focus() : Exit Function
        End If
        If tbPathToECK4512U_UVED.Text.Trim.Length > 0 AndAlso Dir(tbPathToECK4512U_UVED.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToECK4512U_UVED.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToECK4512U_UVED.Focus() : Exit Function
        End If
        If tbPathToESK4512U_KVIT.Text.Trim.Length > 0 AndAlso Dir(tbPathToESK4512U_KVIT.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToESK4512U_KVIT.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToESK4512U_KVIT.Focus() : Exit Function
        End If
        If tbPathToECK4512U_KVIT.Text.Trim.Length > 0 AndAlso Dir(tbPathToECK4512U_KVIT.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToECK4512U_KVIT.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4512U : tbPathToECK4512U_KVIT.Focus() : Exit Function
        End If
        ' The next twelve blocks switch to tabDirFTC_FNS: six boxes for 1459PP, then six for 347PP
        ' in the same order (ARJ_EM, EM, KVIT, KVIT_Secret, ARJ_KVIT, UVED).
        If tbPathFromFTS_1459PP_ARJ_EM.Text.Trim.Length > 0 AndAlso Dir(tbPathFromFTS_1459PP_ARJ_EM.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathFromFTS_1459PP_ARJ_EM.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathFromFTS_1459PP_ARJ_EM.Focus() : Exit Function
        End If
        If tbPathFromFTS_1459PP_EM.Text.Trim.Length > 0 AndAlso Dir(tbPathFromFTS_1459PP_EM.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathFromFTS_1459PP_EM.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathFromFTS_1459PP_EM.Focus() : Exit Function
        End If
        If tbPathToFTS_1459PP_KVIT.Text.Trim.Length > 0 AndAlso Dir(tbPathToFTS_1459PP_KVIT.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToFTS_1459PP_KVIT.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathToFTS_1459PP_KVIT.Focus() : Exit Function
        End If
        If tbPathToFTS_1459PP_KVIT_Secret.Text.Trim.Length > 0 AndAlso Dir(tbPathToFTS_1459PP_KVIT_Secret.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToFTS_1459PP_KVIT_Secret.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathToFTS_1459PP_KVIT_Secret.Focus() : Exit Function
        End If
        If tbPathToFTS_1459PP_ARJ_KVIT.Text.Trim.Length > 0 AndAlso Dir(tbPathToFTS_1459PP_ARJ_KVIT.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToFTS_1459PP_ARJ_KVIT.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathToFTS_1459PP_ARJ_KVIT.Focus() : Exit Function
        End If
        If tbPathFromFTS_1459PP_UVED.Text.Trim.Length > 0 AndAlso Dir(tbPathFromFTS_1459PP_UVED.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathFromFTS_1459PP_UVED.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathFromFTS_1459PP_UVED.Focus() : Exit Function
        End If
        ' The 347PP blocks mirror the 1459PP blocks above one for one, so a block added to one set
        ' usually needs a partner in the other.
        If tbPathFromFTS_347PP_ARJ_EM.Text.Trim.Length > 0 AndAlso Dir(tbPathFromFTS_347PP_ARJ_EM.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathFromFTS_347PP_ARJ_EM.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathFromFTS_347PP_ARJ_EM.Focus() : Exit Function
        End If
        If tbPathFromFTS_347PP_EM.Text.Trim.Length > 0 AndAlso Dir(tbPathFromFTS_347PP_EM.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathFromFTS_347PP_EM.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathFromFTS_347PP_EM.Focus() : Exit Function
        End If
        If tbPathToFTS_347PP_KVIT.Text.Trim.Length > 0 AndAlso Dir(tbPathToFTS_347PP_KVIT.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToFTS_347PP_KVIT.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathToFTS_347PP_KVIT.Focus() : Exit Function
        End If
        If tbPathToFTS_347PP_KVIT_Secret.Text.Trim.Length > 0 AndAlso Dir(tbPathToFTS_347PP_KVIT_Secret.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToFTS_347PP_KVIT_Secret.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathToFTS_347PP_KVIT_Secret.Focus() : Exit Function
        End If
        If tbPathToFTS_347PP_ARJ_KVIT.Text.Trim.Length > 0 AndAlso Dir(tbPathToFTS_347PP_ARJ_KVIT.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToFTS_347PP_ARJ_KVIT.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathToFTS_347PP_ARJ_KVIT.Focus() : Exit Function
        End If
        If tbPathFromFTS_347PP_UVED.Text.Trim.Length > 0 AndAlso Dir(tbPathFromFTS_347PP_UVED.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathFromFTS_347PP_UVED.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathFromFTS_347PP_UVED.Focus() : Exit Function
        End If
        ' These ten blocks switch to tab4498U. The first six cover the plain and ARJ boxes, and
        ' the four after the blank line cover the _IZV boxes.
        If tbPathToES4498U.Text.Trim.Length > 0 AndAlso Dir(tbPathToES4498U.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToES4498U.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4498U : tbPathToES4498U.Focus() : Exit Function
        End If
        If tbPathToVBK4498U.Text.Trim.Length > 0 AndAlso Dir(tbPathToVBK4498U.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToVBK4498U.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4498U : tbPathToVBK4498U.Focus() : Exit Function
        End If
        If tbPathToESPD4498U.Text.Trim.Length > 0 AndAlso Dir(tbPathToESPD4498U.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToESPD4498U.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4498U : tbPathToESPD4498U.Focus() : Exit Function
        End If
        If tbPathToARJ4498U_VBK.Text.Trim.Length > 0 AndAlso Dir(tbPathToARJ4498U_VBK.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToARJ4498U_VBK.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4498U : tbPathToARJ4498U_VBK.Focus() : Exit Function
        End If
        If tbPathToARJ4498U_ES.Text.Trim.Length > 0 AndAlso Dir(tbPathToARJ4498U_ES.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToARJ4498U_ES.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4498U : tbPathToARJ4498U_ES.Focus() : Exit Function
        End If
        If tbPathToARJ4498U_ESPD.Text.Trim.Length > 0 AndAlso Dir(tbPathToARJ4498U_ESPD.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToARJ4498U_ESPD.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4498U : tbPathToARJ4498U_ESPD.Focus() : Exit Function
        End If

        ' The _IZV boxes are checked only after all six earlier tab4498U boxes have passed.
        If tbPathToES4498U_IZV.Text.Trim.Length > 0 AndAlso Dir(tbPathToES4498U_IZV.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToES4498U_IZV.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4498U : tbPathToES4498U_IZV.Focus() : Exit Function
        End If
        If tbPathToARJ_ES4498U_IZV.Text.Trim.Length > 0 AndAlso Dir(tbPathToARJ_ES4498U_IZV.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToARJ_ES4498U_IZV.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4498U : tbPathToARJ_ES4498U_IZV.Focus() : Exit Function
        End If
        If tbPathToARJ_VBK4498U_IZV.Text.Trim.Length > 0 AndAlso Dir(tbPathToARJ_VBK4498U_IZV.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToARJ_VBK4498U_IZV.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4498U : tbPathToARJ_VBK4498U_IZV.Focus() : Exit Function
        End If
        If tbPathToARJ_ESPD4498U_IZV.Text.Trim.Length > 0 AndAlso Dir(tbPathToARJ_ESPD4498U_IZV.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToARJ_ESPD4498U_IZV.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab4498U : tbPathToARJ_ESPD4498U_IZV.Focus() : Exit Function
        End If
        ' From here through tbPathToVBKRequest_ARJ, the test is Directory.Exists instead of Dir.
        ' It is true only for a folder, so a path naming an existing file fails here but would
        ' pass the Dir blocks. It also reports a path it cannot parse as missing rather than
        ' throwing, so such input gets the not-found warning here.
        If tbPathToFNS211PR.Text.Trim.Length > 0 AndAlso Not Directory.Exists(tbPathToFNS211PR.Text.Trim) Then
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToFNS211PR.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathToFNS211PR.Focus()
            ' These blocks use Return False instead of assigning CheckPathWorkDir and calling Exit
            ' Function; the caller receives the same value either way.
            Return False
        End If

        If tbPathToFNS211PR_KA_Secret.Text.Trim.Length > 0 AndAlso Not Directory.Exists(tbPathToFNS211PR_KA_Secret.Text.Trim) Then
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToFNS211PR_KA_Secret.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathToFNS211PR_KA_Secret.Focus()
            Return False
        End If

        If tbPathToFNS211PR_ARJ.Text.Trim.Length > 0 AndAlso Not Directory.Exists(tbPathToFNS211PR_ARJ.Text.Trim) Then
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToFNS211PR_ARJ.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathToFNS211PR_ARJ.Focus()
            Return False
        End If

        If tbPathFromFNS211PR.Text.Trim.Length > 0 AndAlso Not Directory.Exists(tbPathFromFNS211PR.Text.Trim) Then
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathFromFNS211PR.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirFTC_FNS : tbPathFromFNS211PR.Focus()
            Return False
        End If

        ' The three tbPathToVBKRequest boxes send the user to tabDirCB, the same page as
        ' tbPathF665 and its neighbours, even though they are checked much later. If one of those
        ' early tabDirCB boxes is wrong, these three are not reached on that pass.
        If tbPathToVBKRequest.Text.Trim.Length > 0 AndAlso Not Directory.Exists(tbPathToVBKRequest.Text.Trim) Then
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToVBKRequest.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirCB : tbPathToVBKRequest.Focus()
            Return False
        End If

        If tbPathToVBKRequest_KA.Text.Trim.Length > 0 AndAlso Not Directory.Exists(tbPathToVBKRequest_KA.Text.Trim) Then
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToVBKRequest_KA.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirCB : tbPathToVBKRequest_KA.Focus()
            Return False
        End If

        If tbPathToVBKRequest_ARJ.Text.Trim.Length > 0 AndAlso Not Directory.Exists(tbPathToVBKRequest_ARJ.Text.Trim) Then
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToVBKRequest_ARJ.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tabDirCB : tbPathToVBKRequest_ARJ.Focus()
            Return False
        End If


        ' Checking returns to the Dir test for the five tab172U boxes: the plain path first, then
        ' _KA_Secret, _ARJ, _UVED and _KVIT.
        If tbPathToES172U.Text.Trim.Length > 0 AndAlso Dir(tbPathToES172U.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToES172U.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab172U : tbPathToES172U.Focus() : Exit Function
        End If
        If tbPathToES172U_KA_Secret.Text.Trim.Length > 0 AndAlso Dir(tbPathToES172U_KA_Secret.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToES172U_KA_Secret.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab172U : tbPathToES172U_KA_Secret.Focus() : Exit Function
        End If
        If tbPathToES172U_ARJ.Text.Trim.Length > 0 AndAlso Dir(tbPathToES172U_ARJ.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToES172U_ARJ.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab172U : tbPathToES172U_ARJ.Focus() : Exit Function
        End If
        If tbPathToES172U_UVED.Text.Trim.Length > 0 AndAlso Dir(tbPathToES172U_UVED.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToES172U_UVED.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab172U : tbPathToES172U_UVED.Focus() : Exit Function
        End If
        If tbPathToES172U_KVIT.Text.Trim.Length > 0 AndAlso Dir(tbPathToES172U_KVIT.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToES172U_KVIT.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab172U : tbPathToES172U_KVIT.Focus() : Exit Function
        End If
        ' The last group, all on tab788P, has ten boxes. Five ZAPROS788P boxes (plain, _KA_Secret,
        ' _ARJ, _UVED, _DT) come first, followed by five ES788P boxes (plain, _KA_Secret, _ARJ,
        ' _UVED, _KVIT).
        If tbPathToZAPROS788P.Text.Trim.Length > 0 AndAlso Dir(tbPathToZAPROS788P.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToZAPROS788P.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab788P : tbPathToZAPROS788P.Focus() : Exit Function
        End If
        If tbPathToZAPROS788P_KA_Secret.Text.Trim.Length > 0 AndAlso Dir(tbPathToZAPROS788P_KA_Secret.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToZAPROS788P_KA_Secret.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab788P : tbPathToZAPROS788P_KA_Secret.Focus() : Exit Function
        End If
        If tbPathToZAPROS788P_ARJ.Text.Trim.Length > 0 AndAlso Dir(tbPathToZAPROS788P_ARJ.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToZAPROS788P_ARJ.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab788P : tbPathToZAPROS788P_ARJ.Focus() : Exit Function
        End If
        If tbPathToZAPROS788P_UVED.Text.Trim.Length > 0 AndAlso Dir(tbPathToZAPROS788P_UVED.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToZAPROS788P_UVED.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab788P : tbPathToZAPROS788P_UVED.Focus() : Exit Function
        End If
        If tbPathToZAPROS788P_DT.Text.Trim.Length > 0 AndAlso Dir(tbPathToZAPROS788P_DT.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToZAPROS788P_DT.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab788P : tbPathToZAPROS788P_DT.Focus() : Exit Function
        End If
        ' The ES788P boxes follow every ZAPROS788P box, including _DT, so a bad ZAPROS788P path is
        ' reported first when both sets contain errors.
        If tbPathToES788P.Text.Trim.Length > 0 AndAlso Dir(tbPathToES788P.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToES788P.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab788P : tbPathToES788P.Focus() : Exit Function
        End If
        If tbPathToES788P_KA_Secret.Text.Trim.Length > 0 AndAlso Dir(tbPathToES788P_KA_Secret.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToES788P_KA_Secret.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab788P : tbPathToES788P_KA_Secret.Focus() : Exit Function
        End If
        If tbPathToES788P_ARJ.Text.Trim.Length > 0 AndAlso Dir(tbPathToES788P_ARJ.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToES788P_ARJ.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab788P : tbPathToES788P_ARJ.Focus() : Exit Function
        End If
        If tbPathToES788P_UVED.Text.Trim.Length > 0 AndAlso Dir(tbPathToES788P_UVED.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToES788P_UVED.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab788P : tbPathToES788P_UVED.Focus() : Exit Function
        End If
        ' This is the final check. Passing it means every non-blank box on every tab named
        ' something that exists.
        If tbPathToES788P_KVIT.Text.Trim.Length > 0 AndAlso Dir(tbPathToES788P_KVIT.Text.Trim, FileAttribute.Directory).Trim.Length = 0 Then
            CheckPathWorkDir = False
            Message.Warning("Указанный каталог не найден:" & vbNewLine & tbPathToES788P_KVIT.Text.Trim, Me.Text)
            tabTuner.SelectedTab = tab788P : tbPathToES788P_KVIT.Focus() : Exit Function
        End If
        ' This turns the handler off once all checks have passed, so nothing between here and the
        ' return can jump to err_.
        On Error GoTo 0
        ' Returning here keeps the normal path out of the err_ block below. Without this line,
        ' execution would fall through and show the error message after a successful check.
        Return True
' This label is reached only through the handler set at the top, when a runtime error occurs
' mid-check, because every other path leaves the function earlier.
err_:
        ' Unlike the warnings, this call passes an empty string instead of Me.Text as the second
        ' argument and names no path. The user is not told which box was being checked, though a
        ' tab switch made by an earlier step stays in effect.
        Message.Error("Ошибка при проверке существования каталога.", "")
        ' False here means the checks did not finish, and boxes after the one being tested were
        ' never examined.
        Return False
    End Function

End Class

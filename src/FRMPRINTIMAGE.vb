' Lets the user edit print image settings for four document kinds, PS, VBK, SPD and SVO. Each kind
' has a logo image, a stamp image or a dynamically built stamp, a no-signature flag, and either a
' current-position flag or top and left offsets. Load copies the shared g* globals into the
' controls and reads the stamp list from the database. Save runs Check, then writes each control
' value back to its global and to the settings file through SetPrivateIni. Stamps are kept in the
' database through stored procedures, with FrmPrintES opened modally for adding and editing and
' the grid reloaded after each change. The dynamic stamp choice has no stored value of its own: a
' set stamp flag with an empty path means dynamic, and Load, Check and FormClosing all rely on
' that.
Imports BCCAS
Public Class FrmPrintImage

    ''' <summary>
    ''' Set while an add, edit or remove reloads the grid, so that CurrentCellChanged, raised during
    ''' the reload, skips recomputing the button states. Each action recomputes them itself once the
    ''' reload is done and then clears the flag.
    ''' </summary>
    Dim isAction As Boolean = False

    ''' <summary>
    ''' Fills the controls from the globals in a fixed order: paths first, then logo and stamp
    ''' flags, then no-signature and current-position flags, then offsets, and last the stamp grid
    ''' and its buttons. Paths must come before the stamp flags, because the dynamic stamp box is
    ''' chosen by testing whether the stamp path box is still empty.
    ''' </summary>
    Private Sub FrmPrintImage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Disposing the page removes it from TabList. It is the first and selected page, so the
        ' selected tab is set first (under Mono a page selected after the selected one is disposed stays hidden).
        TabList.SelectedTab = TabVBK
        TabNotVisible.Dispose()

        tbPathLOGO_PS.Text = gPath_LOGO_PS
        tbPathEP_PS.Text = gPath_EP_PS

        tbPathLOGO_VBK.Text = gPath_LOGO_VBK
        tbPathEP_VBK.Text = gPath_EP_VBK

        tbPathLOGO_SPD.Text = gPath_LOGO_SPD
        tbPathEP_SPD.Text = gPath_EP_SPD

        tbPathLOGO_SVO.Text = gPath_LOGO_SVO
        tbPathEP_SVO.Text = gPath_EP_SVO

        ' Any non-blank stored value counts as set, not only the "*" that Save writes. Setting
        ' Checked raises chkLOGO_PS_CheckedChanged only when the value really changes, so the
        ' browse button state is set here as well.
        If gPR_LOGO_PS.Trim.Length > 0 Then
            chkLOGO_PS.Checked = True
            BtnPathLOGO_PS.Enabled = True
        Else
            chkLOGO_PS.Checked = False
            BtnPathLOGO_PS.Enabled = False
        End If

        ' A set stamp flag with an empty stored path restores the dynamic choice, since Save keeps
        ' no separate value for it. Checking chkCreateES_PS runs its handler, which empties the
        ' path and disables the browse button. Example: gPR_EP_PS = "*" and gPath_EP_PS = ""
        ' enable gbPS and check the dynamic box; with a saved path the box stays as it was.
        If gPR_EP_PS.Trim.Length > 0 Then
            chkEP_PS.Checked = True
            gbPS.Enabled = True
            If tbPathEP_PS.Text.Length = 0 Then
                chkCreateES_PS.Checked = True
            End If
        Else
            chkEP_PS.Checked = False
            gbPS.Enabled = False
        End If

        If gPR_LOGO_VBK.Trim.Length > 0 Then
            chkLOGO_VBK.Checked = True
            BtnPathLOGO_VBK.Enabled = True
        Else
            chkLOGO_VBK.Checked = False
            BtnPathLOGO_VBK.Enabled = False
        End If

        ' Same inference as for PS: the VBK stamp flag with an empty VBK path restores the dynamic
        ' choice, and the same holds for SPD and SVO below.
        If gPR_EP_VBK.Trim.Length > 0 Then
            chkEP_VBK.Checked = True
            gbVBK.Enabled = True
            If tbPathEP_VBK.Text.Length = 0 Then
                chkCreateES_VBK.Checked = True
            End If
        Else
            chkEP_VBK.Checked = False
            gbVBK.Enabled = False
        End If

        If gPR_LOGO_SPD.Trim.Length > 0 Then
            chkLOGO_SPD.Checked = True
            BtnPathLOGO_SPD.Enabled = True
        Else
            chkLOGO_SPD.Checked = False
            BtnPathLOGO_SPD.Enabled = False
        End If

        If gPR_EP_SPD.Trim.Length > 0 Then
            chkEP_SPD.Checked = True
            gbSPD.Enabled = True
            If tbPathEP_SPD.Text.Length = 0 Then
                chkCreateES_SPD.Checked = True
            End If
        Else
            chkEP_SPD.Checked = False
            gbSPD.Enabled = False
        End If

        If gPR_LOGO_SVO.Trim.Length > 0 Then
            chkLOGO_SVO.Checked = True
            BtnPathLOGO_SVO.Enabled = True
        Else
            chkLOGO_SVO.Checked = False
            BtnPathLOGO_SVO.Enabled = False
        End If

        If gPR_EP_SVO.Trim.Length > 0 Then
            chkEP_SVO.Checked = True
            gbSVO.Enabled = True
            If tbPathEP_SVO.Text.Length = 0 Then
                chkCreateES_SVO.Checked = True
            End If
        Else
            chkEP_SVO.Checked = False
            gbSVO.Enabled = False
        End If

        ' IIf returns Object, which is converted back to Boolean for Checked; any non-blank stored
        ' value turns the no-signature box on.
        chkNoSignPS.Checked = IIf(gPR_NO_PODPIS_PS.Trim.Length > 0, True, False)
        chkNoSignVBK.Checked = IIf(gPR_NO_PODPIS_VBK.Trim.Length > 0, True, False)
        chkNoSignSPD.Checked = IIf(gPR_NO_PODPIS_SPD.Trim.Length > 0, True, False)
        chkNoSignSVO.Checked = IIf(gPR_NO_PODPIS_SVO.Trim.Length > 0, True, False)

        ' Unlike the other flags, only the exact text "1" turns the current-position box on. Save
        ' writes "1" or "0", so "0" or an empty value leaves it off.
        chkCurSetPS.Checked = IIf(gPR_CUR_SET_PS.Trim = "1", True, False)
        chkCurSetVBK.Checked = IIf(gPR_CUR_SET_VBK.Trim = "1", True, False)
        chkCurSetSPD.Checked = IIf(gPR_CUR_SET_SPD.Trim = "1", True, False)
        chkCurSetSVO.Checked = IIf(gPR_CUR_SET_SVO.Trim = "1", True, False)

        ' The offset fields are enabled explicitly here because the chkCurSet handlers run only
        ' when Checked actually changes, and an unchanged box would leave the fields as they were.
        NumTopPS.Enabled = Not chkCurSetPS.Checked
        NumLeftPS.Enabled = Not chkCurSetPS.Checked
        NumTopVBK.Enabled = Not chkCurSetVBK.Checked
        NumLeftVBK.Enabled = Not chkCurSetVBK.Checked
        NumTopSPD.Enabled = Not chkCurSetSPD.Checked
        NumLeftSPD.Enabled = Not chkCurSetSPD.Checked
        NumTopSVO.Enabled = Not chkCurSetSVO.Checked
        NumLeftSVO.Enabled = Not chkCurSetSVO.Checked

        ' An empty offset, which Save writes whenever the current position is used, becomes 0. A
        ' non-blank value must convert with CInt and lie within the NumericUpDown's Minimum and
        ' Maximum, or the assignment throws.
        If gTOP_PS.Trim.Length > 0 Then
            NumTopPS.Value = CInt(gTOP_PS.Trim)
        Else
            NumTopPS.Value = 0
        End If

        If gTOP_VBK.Trim.Length > 0 Then
            NumTopVBK.Value = CInt(gTOP_VBK.Trim)
        Else
            NumTopVBK.Value = 0
        End If

        If gTOP_SPD.Trim.Length > 0 Then
            NumTopSPD.Value = CInt(gTOP_SPD.Trim)
        Else
            NumTopSPD.Value = 0
        End If

        If gTOP_SVO.Trim.Length > 0 Then
            NumTopSVO.Value = CInt(gTOP_SVO.Trim)
        Else
            NumTopSVO.Value = 0
        End If

        If gLEFT_PS.Trim.Length > 0 Then
            NumLeftPS.Value = CInt(gLEFT_PS.Trim)
        Else
            NumLeftPS.Value = 0
        End If

        If gLEFT_VBK.Trim.Length > 0 Then
            NumLeftVBK.Value = CInt(gLEFT_VBK.Trim)
        Else
            NumLeftVBK.Value = 0
        End If

        If gLEFT_SPD.Trim.Length > 0 Then
            NumLeftSPD.Value = CInt(gLEFT_SPD.Trim)
        Else
            NumLeftSPD.Value = 0
        End If

        If gLEFT_SVO.Trim.Length > 0 Then
            NumLeftSVO.Value = CInt(gLEFT_SVO.Trim)
        Else
            NumLeftSVO.Value = 0
        End If

        ' The grid is loaded before TunerEnabledButtons so that the edit and remove buttons follow
        ' whether the freshly loaded grid has a current row.
        FillGridStampList()
        TunerEnabledButtons()

        SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' Toggles both the logo path box and its browse button with the logo flag; the same pattern
    ''' repeats for VBK, SPD and SVO further down.
    ''' </summary>
    Private Sub chkLOGO_PS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLOGO_PS.CheckedChanged

        BtnPathLOGO_PS.Enabled = chkLOGO_PS.Checked
        tbPathLOGO_PS.Enabled = chkLOGO_PS.Checked

    End Sub

    ''' <summary>
    ''' Close goes through FrmPrintImage_FormClosing, which may cancel it.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Validates the kinds in the order PS, VBK, SPD, SVO, logo before stamp within each, and stops
    ''' at the first problem. On a problem it shows a message, selects the tab holding it, focuses
    ''' the matching browse button where there is one, and returns False. It returns True only when
    ''' every checked option passes. Options whose box is unchecked are not inspected, so whatever
    ''' path they hold is saved as it stands.
    ''' </summary>
    Private Function Check() As Boolean

        If chkLOGO_PS.Checked Then

            ' The path is tested trimmed, so a path of only spaces counts as empty.
            If tbPathLOGO_PS.Text.Trim.Length = 0 Then
                Message.Information("Укажите полный путь к файлу с логотипом.", Me.Text)
                TabList.SelectedTab = TabPS
                BtnPathLOGO_PS.Focus()
                Return False
            End If

            ' IO.File.Exists already returns a Boolean. It is false for a missing file and also
            ' for a malformed path or one that cannot be accessed, so all of these give the same
            ' not-found message.
            If CBool(IO.File.Exists(tbPathLOGO_PS.Text.Trim)) = False Then
                Message.Information("Указанный файл не найден.", Me.Text)
                TabList.SelectedTab = TabPS
                BtnPathLOGO_PS.Focus()
                Return False
            End If

        End If

        ' A stamp needs either a file path or the dynamic choice. Whenever the path is non-empty
        ' it must exist, whichever of the two is chosen; the dynamic box's handler normally
        ' empties the path, which skips that test.
        If chkEP_PS.Checked Then

            If tbPathEP_PS.Text.Trim.Length = 0 AndAlso chkCreateES_PS.Checked = False Then
                Message.Information("Укажите полный путь к файлу со штампом, либо выберите динамическое формирование штампа.", Me.Text)
                TabList.SelectedTab = TabPS
                BtnPathEP_PS.Focus()
                Return False
            End If

            If tbPathEP_PS.Text.Trim.Length > 0 Then
                If CBool(IO.File.Exists(tbPathEP_PS.Text.Trim)) = False Then
                    Message.Information("Указанный файл не найден.", Me.Text)
                    TabList.SelectedTab = TabPS
                    BtnPathEP_PS.Focus()
                    Return False
                End If
            End If

            ' Dynamic stamping needs at least one stamp row whose PRINT_PS column shows "*". The
            ' test reads FormattedValue, the displayed text of the grid as last loaded. Example:
            ' rows showing "", "*", "" pass; rows with no "*" fail, and the stamp list tab is
            ' selected without focusing any control.
            If chkCreateES_PS.Checked Then
                If Not gridStampList.Rows.Cast(Of DataGridViewRow) _
                    .Any(Function(r) r.Cells("PRINT_PS").FormattedValue = "*") Then
                    Message.Information("Задайте у вновь созданного или одного из существующих динамически формируемых штампов признак ""Использовать при печати ПС"".", Me.Text)
                    TabList.SelectedTab = TabESList
                    Return False
                End If
            End If
        End If

        ' Same logo checks as for PS, using the VBK controls and TabVBK.
        If chkLOGO_VBK.Checked Then

            If tbPathLOGO_VBK.Text.Trim.Length = 0 Then
                Message.Information("Укажите полный путь к файлу с логотипом.", Me.Text)
                TabList.SelectedTab = TabVBK
                BtnPathLOGO_VBK.Focus()
                Return False
            End If

            If CBool(IO.File.Exists(tbPathLOGO_VBK.Text.Trim)) = False Then
                Message.Information("Указанный файл не найден.", Me.Text)
                TabList.SelectedTab = TabVBK
                BtnPathLOGO_VBK.Focus()
                Return False
            End If

        End If

        ' Same stamp checks as for PS, with the grid test on the PRINT_VBK column.
        If chkEP_VBK.Checked Then

            If tbPathEP_VBK.Text.Trim.Length = 0 AndAlso chkCreateES_VBK.Checked = False Then
                Message.Information("Укажите полный путь к файлу со штампом, либо выберите динамическое формирование штампа.", Me.Text)
                TabList.SelectedTab = TabVBK
                BtnPathEP_VBK.Focus()
                Return False
            End If

            If tbPathEP_VBK.Text.Trim.Length > 0 Then
                If CBool(IO.File.Exists(tbPathEP_VBK.Text.Trim)) = False Then
                    Message.Information("Указанный файл не найден.", Me.Text)
                    TabList.SelectedTab = TabVBK
                    BtnPathEP_VBK.Focus()
                    Return False
                End If
            End If

            If chkCreateES_VBK.Checked Then
                If Not gridStampList.Rows.Cast(Of DataGridViewRow) _
                    .Any(Function(r) r.Cells("PRINT_VBK").FormattedValue = "*") Then
                    Message.Information("Задайте у вновь созданного или одного из существующих динамически формируемых штампов признак ""Использовать при печати ВБК"".", Me.Text)
                    TabList.SelectedTab = TabESList
                    Return False
                End If
            End If

        End If

        ' Same logo checks for SPD on TabSPD.
        If chkLOGO_SPD.Checked Then

            If tbPathLOGO_SPD.Text.Trim.Length = 0 Then
                Message.Information("Укажите полный путь к файлу с логотипом.", Me.Text)
                TabList.SelectedTab = TabSPD
                BtnPathLOGO_SPD.Focus()
                Return False
            End If

            If CBool(IO.File.Exists(tbPathLOGO_SPD.Text.Trim)) = False Then
                Message.Information("Указанный файл не найден.", Me.Text)
                TabList.SelectedTab = TabSPD
                BtnPathLOGO_SPD.Focus()
                Return False
            End If

        End If

        ' Same stamp checks for SPD, with the grid test on the PRINT_SPD column.
        If chkEP_SPD.Checked Then

            If tbPathEP_SPD.Text.Trim.Length = 0 AndAlso chkCreateES_SPD.Checked = False Then
                Message.Information("Укажите полный путь к файлу со штампом, либо выберите динамическое формирование штампа.", Me.Text)
                TabList.SelectedTab = TabSPD
                BtnPathEP_SPD.Focus()
                Return False
            End If

            If tbPathEP_SPD.Text.Trim.Length > 0 Then
                If CBool(IO.File.Exists(tbPathEP_SPD.Text.Trim)) = False Then
                    Message.Information("Указанный файл не найден.", Me.Text)
                    TabList.SelectedTab = TabSPD
                    BtnPathEP_SPD.Focus()
                    Return False
                End If
            End If

            If chkCreateES_SPD.Checked Then
                If Not gridStampList.Rows.Cast(Of DataGridViewRow) _
                    .Any(Function(r) r.Cells("PRINT_SPD").FormattedValue = "*") Then
                    Message.Information("Задайте у вновь созданного или одного из существующих динамически формируемых штампов признак ""Использовать при печати СПД"".", Me.Text)
                    TabList.SelectedTab = TabESList
                    Return False
                End If
            End If

        End If

        ' Same logo checks for SVO on TabSVO.
        If chkLOGO_SVO.Checked Then

            If tbPathLOGO_SVO.Text.Trim.Length = 0 Then
                Message.Information("Укажите полный путь к файлу с логотипом.", Me.Text)
                TabList.SelectedTab = TabSVO
                BtnPathLOGO_SVO.Focus()
                Return False
            End If

            If CBool(IO.File.Exists(tbPathLOGO_SVO.Text.Trim)) = False Then
                Message.Information("Указанный файл не найден.", Me.Text)
                TabList.SelectedTab = TabSVO
                BtnPathLOGO_SVO.Focus()
                Return False
            End If

        End If

        ' Same stamp checks for SVO, with the grid test on the PRINT_SVO column.
        If chkEP_SVO.Checked Then
            If tbPathEP_SVO.Text.Trim.Length = 0 AndAlso chkCreateES_SVO.Checked = False Then
                Message.Information("Укажите полный путь к файлу со штампом, либо выберите динамическое формирование штампа.", Me.Text)
                TabList.SelectedTab = TabSVO
                BtnPathEP_SVO.Focus()
                Return False
            End If

            If tbPathEP_SVO.Text.Trim.Length > 0 Then
                If CBool(IO.File.Exists(tbPathEP_SVO.Text.Trim)) = False Then
                    Message.Information("Указанный файл не найден.", Me.Text)
                    TabList.SelectedTab = TabSVO
                    BtnPathEP_SVO.Focus()
                    Return False
                End If
            End If

            If chkCreateES_SVO.Checked Then
                If Not gridStampList.Rows.Cast(Of DataGridViewRow) _
                    .Any(Function(r) r.Cells("PRINT_SVO").FormattedValue = "*") Then
                    Message.Information("Задайте у вновь созданного или одного из существующих динамически формируемых штампов признак ""Использовать при печати СВО"".", Me.Text)
                    TabList.SelectedTab = TabESList
                    Return False
                End If
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Writes only after Check succeeds. Each value is first copied into its global and then
    ''' written under gAppName to the file named by gBCCASSETFileName. On Error GoTo L0 is armed
    ''' just around each write and switched off with On Error GoTo 0 after it, so a failure in the
    ''' assignments themselves is not sent to L0.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If Check() Then

            gPath_LOGO_PS = tbPathLOGO_PS.Text.Trim
            On Error GoTo L0
            SetPrivateIni(gAppName, "Path_LOGO_PS", gPath_LOGO_PS, gBCCASSETFileName)
            On Error GoTo 0

            ' Flags are stored as "*" when set and as an empty string when not; Load treats any
            ' non-blank value as set.
            gPR_LOGO_PS = IIf(chkLOGO_PS.Checked = True, "*", "")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_LOGO_PS", gPR_LOGO_PS, gBCCASSETFileName)
            On Error GoTo 0

            gPath_EP_PS = tbPathEP_PS.Text.Trim
            On Error GoTo L0
            SetPrivateIni(gAppName, "Path_EP_PS", gPath_EP_PS, gBCCASSETFileName)
            On Error GoTo 0

            gPR_EP_PS = IIf(chkEP_PS.Checked = True, "*", "")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_EP_PS", gPR_EP_PS, gBCCASSETFileName)
            On Error GoTo 0

            gPR_NO_PODPIS_PS = IIf(chkNoSignPS.Checked = True, "*", "")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_NO_PODPIS_PS", gPR_NO_PODPIS_PS, gBCCASSETFileName)
            On Error GoTo 0

            ' The current-position flag is stored as "1" or "0" rather than "*", matching the
            ' exact "1" test in Load.
            gPR_CUR_SET_PS = IIf(chkCurSetPS.Checked = True, "1", "0")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_CUR_SET_PS", gPR_CUR_SET_PS, gBCCASSETFileName)
            On Error GoTo 0

            ' With the current position in use the offset is saved empty instead of the field's
            ' number, so Load shows 0 next time. Example: chkCurSetPS checked and NumTopPS at 15
            ' saves TOP_PS as ""; unchecked, it saves "15".
            gTOP_PS = IIf(chkCurSetPS.Checked = True, "", NumTopPS.Value.ToString)
            On Error GoTo L0
            SetPrivateIni(gAppName, "TOP_PS", gTOP_PS, gBCCASSETFileName)
            On Error GoTo 0

            gLEFT_PS = IIf(chkCurSetPS.Checked = True, "", NumLeftPS.Value.ToString)
            On Error GoTo L0
            SetPrivateIni(gAppName, "LEFT_PS", gLEFT_PS, gBCCASSETFileName)
            On Error GoTo 0

            gPath_LOGO_VBK = tbPathLOGO_VBK.Text.Trim
            On Error GoTo L0
            SetPrivateIni(gAppName, "Path_LOGO_VBK", gPath_LOGO_VBK, gBCCASSETFileName)
            On Error GoTo 0

            gPR_LOGO_VBK = IIf(chkLOGO_VBK.Checked = True, "*", "")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_LOGO_VBK", gPR_LOGO_VBK, gBCCASSETFileName)
            On Error GoTo 0

            gPath_EP_VBK = tbPathEP_VBK.Text.Trim
            On Error GoTo L0
            SetPrivateIni(gAppName, "Path_EP_VBK", gPath_EP_VBK, gBCCASSETFileName)
            On Error GoTo 0

            gPR_EP_VBK = IIf(chkEP_VBK.Checked = True, "*", "")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_EP_VBK", gPR_EP_VBK, gBCCASSETFileName)
            On Error GoTo 0

            gPR_NO_PODPIS_VBK = IIf(chkNoSignVBK.Checked = True, "*", "")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_NO_PODPIS_VBK", gPR_NO_PODPIS_VBK, gBCCASSETFileName)
            On Error GoTo 0

            gPR_CUR_SET_VBK = IIf(chkCurSetVBK.Checked = True, "1", "0")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_CUR_SET_VBK", gPR_CUR_SET_VBK, gBCCASSETFileName)
            On Error GoTo 0

            gTOP_VBK = IIf(chkCurSetVBK.Checked = True, "", NumTopVBK.Value.ToString)
            On Error GoTo L0
            SetPrivateIni(gAppName, "TOP_VBK", gTOP_VBK, gBCCASSETFileName)
            On Error GoTo 0

            gLEFT_VBK = IIf(chkCurSetVBK.Checked = True, "", NumLeftVBK.Value.ToString)
            On Error GoTo L0
            SetPrivateIni(gAppName, "LEFT_VBK", gLEFT_VBK, gBCCASSETFileName)
            On Error GoTo 0

            gPath_LOGO_SPD = tbPathLOGO_SPD.Text.Trim
            On Error GoTo L0
            SetPrivateIni(gAppName, "Path_LOGO_SPD", gPath_LOGO_SPD, gBCCASSETFileName)
            On Error GoTo 0

            gPR_LOGO_SPD = IIf(chkLOGO_SPD.Checked = True, "*", "")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_LOGO_SPD", gPR_LOGO_SPD, gBCCASSETFileName)
            On Error GoTo 0

            gPath_EP_SPD = tbPathEP_SPD.Text.Trim
            On Error GoTo L0
            SetPrivateIni(gAppName, "Path_EP_SPD", gPath_EP_SPD, gBCCASSETFileName)
            On Error GoTo 0

            gPR_EP_SPD = IIf(chkEP_SPD.Checked = True, "*", "")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_EP_SPD", gPR_EP_SPD, gBCCASSETFileName)
            On Error GoTo 0

            gPR_NO_PODPIS_SPD = IIf(chkNoSignSPD.Checked = True, "*", "")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_NO_PODPIS_SPD", gPR_NO_PODPIS_SPD, gBCCASSETFileName)
            On Error GoTo 0

            gPR_CUR_SET_SPD = IIf(chkCurSetSPD.Checked = True, "1", "0")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_CUR_SET_SPD", gPR_CUR_SET_SPD, gBCCASSETFileName)
            On Error GoTo 0

            gTOP_SPD = IIf(chkCurSetSPD.Checked = True, "", NumTopSPD.Value.ToString)
            On Error GoTo L0
            SetPrivateIni(gAppName, "TOP_SPD", gTOP_SPD, gBCCASSETFileName)
            On Error GoTo 0

            gLEFT_SPD = IIf(chkCurSetSPD.Checked = True, "", NumLeftSPD.Value.ToString)
            On Error GoTo L0
            SetPrivateIni(gAppName, "LEFT_SPD", gLEFT_SPD, gBCCASSETFileName)
            On Error GoTo 0

            gPath_LOGO_SVO = tbPathLOGO_SVO.Text.Trim
            On Error GoTo L0
            SetPrivateIni(gAppName, "Path_LOGO_SVO", gPath_LOGO_SVO, gBCCASSETFileName)
            On Error GoTo 0

            gPR_LOGO_SVO = IIf(chkLOGO_SVO.Checked = True, "*", "")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_LOGO_SVO", gPR_LOGO_SVO, gBCCASSETFileName)
            On Error GoTo 0

            gPath_EP_SVO = tbPathEP_SVO.Text.Trim
            On Error GoTo L0
            SetPrivateIni(gAppName, "Path_EP_SVO", gPath_EP_SVO, gBCCASSETFileName)
            On Error GoTo 0

            gPR_EP_SVO = IIf(chkEP_SVO.Checked = True, "*", "")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_EP_SVO", gPR_EP_SVO, gBCCASSETFileName)
            On Error GoTo 0

            gPR_NO_PODPIS_SVO = IIf(chkNoSignSVO.Checked = True, "*", "")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_NO_PODPIS_SVO", gPR_NO_PODPIS_SVO, gBCCASSETFileName)
            On Error GoTo 0

            gPR_CUR_SET_SVO = IIf(chkCurSetSVO.Checked = True, "1", "0")
            On Error GoTo L0
            SetPrivateIni(gAppName, "PR_CUR_SET_SVO", gPR_CUR_SET_SVO, gBCCASSETFileName)
            On Error GoTo 0

            gTOP_SVO = IIf(chkCurSetSVO.Checked = True, "", NumTopSVO.Value.ToString)
            On Error GoTo L0
            SetPrivateIni(gAppName, "TOP_SVO", gTOP_SVO, gBCCASSETFileName)
            On Error GoTo 0

            gLEFT_SVO = IIf(chkCurSetSVO.Checked = True, "", NumLeftSVO.Value.ToString)
            On Error GoTo L0
            SetPrivateIni(gAppName, "LEFT_SVO", gLEFT_SVO, gBCCASSETFileName)
            On Error GoTo 0

            ' Reached only when every write succeeded; the Exit Sub after it keeps the success
            ' path out of the handler at L0.
            Message.Information("Cохранение настроек выполнено.", Me.Text)

            Exit Sub
' Any failed write jumps here and the remaining writes are skipped. Globals assigned so far,
' including the one whose write failed, keep their new values, while the file holds only the
' writes that succeeded. Memory and file can therefore differ until the next successful save.
L0:

            Message.Error("Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName & vbNewLine & Err.Description, Me.Text)
            On Error GoTo 0

        End If


    End Sub

    ''' <summary>
    ''' Opens the shared dlgOpenFile at the current path with an image filter and takes the chosen
    ''' file only on OK, so Cancel leaves the box unchanged. The same dialog object is reused by
    ''' every browse button on the form and disposed after each use.
    ''' </summary>
    Private Sub BtnPathLOGO_PS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPathLOGO_PS.Click

        dlgOpenFile.FileName = tbPathLOGO_PS.Text
        dlgOpenFile.Filter = "Image Format (*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG)|*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG"
        If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            tbPathLOGO_PS.Text = dlgOpenFile.FileName.Trim
        End If
        dlgOpenFile.Dispose()

    End Sub

    ''' <summary>
    ''' Same browse sequence for the SPD logo; the SVO logo and the four stamp paths below follow it
    ''' too.
    ''' </summary>
    Private Sub BtnPathLOGO_SPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPathLOGO_SPD.Click

        dlgOpenFile.FileName = tbPathLOGO_SPD.Text
        dlgOpenFile.Filter = "Image Format (*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG)|*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG"
        If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            tbPathLOGO_SPD.Text = dlgOpenFile.FileName.Trim
        End If
        dlgOpenFile.Dispose()

    End Sub

    Private Sub BtnPathLOGO_SVO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPathLOGO_SVO.Click

        dlgOpenFile.FileName = tbPathLOGO_SVO.Text
        dlgOpenFile.Filter = "Image Format (*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG)|*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG"
        If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            tbPathLOGO_SVO.Text = dlgOpenFile.FileName.Trim
        End If
        dlgOpenFile.Dispose()

    End Sub

    ''' <summary>
    ''' Disabling the group box disables every control inside it at once, without changing their
    ''' values; Check still tests the stamp only when chkEP_PS is checked.
    ''' </summary>
    Private Sub chkEP_PS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEP_PS.CheckedChanged
        gbPS.Enabled = chkEP_PS.Checked
    End Sub

    Private Sub chkEP_SPD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEP_SPD.CheckedChanged
        gbSPD.Enabled = chkEP_SPD.Checked
    End Sub

    Private Sub chkEP_SVO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEP_SVO.CheckedChanged
        gbSVO.Enabled = chkEP_SVO.Checked
    End Sub

    Private Sub chkLOGO_VBK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLOGO_VBK.CheckedChanged

        BtnPathLOGO_VBK.Enabled = chkLOGO_VBK.Checked
        tbPathLOGO_VBK.Enabled = chkLOGO_VBK.Checked

    End Sub

    Private Sub chkLOGO_SPD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLOGO_SPD.CheckedChanged

        BtnPathLOGO_SPD.Enabled = chkLOGO_SPD.Checked
        tbPathLOGO_SPD.Enabled = chkLOGO_SPD.Checked

    End Sub

    Private Sub chkLOGO_SVO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLOGO_SVO.CheckedChanged

        BtnPathLOGO_SVO.Enabled = chkLOGO_SVO.Checked
        tbPathLOGO_SVO.Enabled = chkLOGO_SVO.Checked

    End Sub

    Private Sub chkEP_VBK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEP_VBK.CheckedChanged
        gbVBK.Enabled = chkEP_VBK.Checked
    End Sub

    Private Sub BtnPathEP_PS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPathEP_PS.Click

        dlgOpenFile.FileName = tbPathEP_PS.Text
        dlgOpenFile.Filter = "Image Format (*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG)|*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG"
        If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            tbPathEP_PS.Text = dlgOpenFile.FileName.Trim
        End If
        dlgOpenFile.Dispose()

    End Sub

    Private Sub BtnPathEP_SPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPathEP_SPD.Click

        dlgOpenFile.FileName = tbPathEP_SPD.Text
        dlgOpenFile.Filter = "Image Format (*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG)|*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG"
        If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            tbPathEP_SPD.Text = dlgOpenFile.FileName.Trim
        End If
        dlgOpenFile.Dispose()

    End Sub

    Private Sub BtnPathEP_SVO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPathEP_SVO.Click

        dlgOpenFile.FileName = tbPathEP_SVO.Text
        dlgOpenFile.Filter = "Image Format (*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG)|*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG"
        If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            tbPathEP_SVO.Text = dlgOpenFile.FileName.Trim
        End If
        dlgOpenFile.Dispose()

    End Sub

    Private Sub BtnPathLOGO_VBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPathLOGO_VBK.Click

        dlgOpenFile.FileName = tbPathLOGO_VBK.Text
        dlgOpenFile.Filter = "Image Format (*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG)|*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG"
        If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            tbPathLOGO_VBK.Text = dlgOpenFile.FileName.Trim
        End If
        dlgOpenFile.Dispose()

    End Sub

    Private Sub BtnPathEP_VBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPathEP_VBK.Click

        dlgOpenFile.FileName = tbPathEP_VBK.Text
        dlgOpenFile.Filter = "Image Format (*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG)|*.BMP;*.JPG;*.JPEG;*.JPE;*.TIF;*.PNG"
        If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            tbPathEP_VBK.Text = dlgOpenFile.FileName.Trim
        End If
        dlgOpenFile.Dispose()

    End Sub

    ''' <summary>
    ''' Offsets can be typed only when the current position is not used. Their values are kept while
    ''' the box is checked, but Save writes them empty.
    ''' </summary>
    Private Sub chkCurSetPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCurSetPS.CheckedChanged

        NumTopPS.Enabled = Not chkCurSetPS.Checked
        NumLeftPS.Enabled = Not chkCurSetPS.Checked

    End Sub

    Private Sub chkCurSetVBK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCurSetVBK.CheckedChanged

        NumTopVBK.Enabled = Not chkCurSetVBK.Checked
        NumLeftVBK.Enabled = Not chkCurSetVBK.Checked

    End Sub

    Private Sub chkCurSetSPD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCurSetSPD.CheckedChanged

        NumTopSPD.Enabled = Not chkCurSetSPD.Checked
        NumLeftSPD.Enabled = Not chkCurSetSPD.Checked

    End Sub

    Private Sub chkCurSetSVO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCurSetSVO.CheckedChanged

        NumTopSVO.Enabled = Not chkCurSetSVO.Checked
        NumLeftSVO.Enabled = Not chkCurSetSVO.Checked

    End Sub

    ''' <summary>
    ''' Runs the TUNER_PRINT_ES_SELECT stored procedure for the current bank and replaces the grid's
    ''' data with the returned table. On any status other than Normal it shows the error message and
    ''' leaves the grid as it was. Check and FormClosing then test whatever rows remain.
    ''' </summary>
    Private Sub FillGridStampList()

        Dim cmd As SqlClient.SqlCommand
        cmd = Current.Sql.NewSqlCommand("TUNER_PRINT_ES_SELECT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)

        Dim info As BCCAS.Security.ExecuteQueryInfo
        info = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If info.Status = BCCAS.Security.ExecuteCommandStatus.Normal Then
            gridStampList.UpdateDataSource(info.DT)
        Else
            Message.Information("Произошла ошибка при чтении информации о штампах электронных документов:", info.Error.Message, "")
        End If

    End Sub

    ''' <summary>
    ''' Passing Nothing opens FrmPrintES for a new stamp. The grid is reloaded after the modal
    ''' dialog closes, whatever its result, and the buttons are recomputed once the reload ends,
    ''' while isAction holds off the CurrentCellChanged handler.
    ''' </summary>
    Private Sub bAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd.Click

        isAction = True
        Dim frmES As FrmPrintES = New FrmPrintES(Nothing)
        frmES.ShowDialog()
        FillGridStampList()
        TunerEnabledButtons()
        isAction = False

    End Sub

    ''' <summary>
    ''' Hands the selected grid row to FrmPrintES for editing and does nothing when no row is
    ''' current; the reload sequence is the same as in bAdd_Click.
    ''' </summary>
    Private Sub bEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEdit.Click

        If gridStampList.CurrentRow IsNot Nothing Then
            isAction = True
            Dim frmES As FrmPrintES = New FrmPrintES(gridStampList.CurrentRow)
            frmES.ShowDialog()
            FillGridStampList()
            TunerEnabledButtons()
            isAction = False
        End If

    End Sub
    ''' <summary>
    ''' Edit and remove act on the selected row, so both follow whether the grid has a current row;
    ''' an empty grid disables both.
    ''' </summary>
    Private Sub TunerEnabledButtons()

        If gridStampList.CurrentRow Is Nothing Then
            bEdit.Enabled = False
            bRemove.Enabled = False
        Else
            bEdit.Enabled = True
            bRemove.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Deletes the detail records of one stamp for the current bank through
    ''' TUNER_PRINT_ES_DETAILS_DELETE and returns True on a Normal status. On failure it shows the
    ''' error message itself and returns False. Being Public and Shared, it can be called without an
    ''' instance of this form.
    ''' </summary>
    Public Shared Function TUNER_PRINT_ES_DETAILS_DELETE(ByVal pES_ID As Integer) As Boolean

        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("TUNER_PRINT_ES_DETAILS_DELETE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@ES_ID", pES_ID)

        Dim info As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If info.Status = BCCAS.Security.ExecuteCommandStatus.Normal Then
            TUNER_PRINT_ES_DETAILS_DELETE = True
        Else
            Message.Information("Произошла ошибка при удалении информации о штампе электронного документа:", info.Error.Message, "")
            TUNER_PRINT_ES_DETAILS_DELETE = False
        End If

    End Function

    ''' <summary>
    ''' Deletes the stamp record itself for the current bank; bRemove_Click calls it only after the
    ''' details have been deleted.
    ''' </summary>
    Private Function TUNER_PRINT_ES_DELETE(ByVal pES_ID As Integer) As Boolean

        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("TUNER_PRINT_ES_DELETE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@ES_ID", pES_ID)

        Dim info As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If info.Status = BCCAS.Security.ExecuteCommandStatus.Normal Then
            TUNER_PRINT_ES_DELETE = True

        Else
            Message.Information("Произошла ошибка при удалении информации о штампе электронного документа:", info.Error.Message, "")
            TUNER_PRINT_ES_DELETE = False
        End If

    End Function

    ''' <summary>
    ''' After a Yes answer, the stamp's details are deleted first and the stamp record only if that
    ''' succeeded, so a failed detail delete leaves the stamp record in place. The result of the
    ''' second delete is not used; either way the grid is reloaded. The ES_ID cell value is
    ''' converted implicitly to Integer.
    ''' </summary>
    Private Sub bRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemove.Click

        If gridStampList.CurrentRow IsNot Nothing Then
            If Message.Question("Вы уверены, что хотите удалить информацию о штампе электронного документа?", "", True) = Windows.Forms.DialogResult.Yes Then
                isAction = True
                Dim pES_ID As Integer = gridStampList.CurrentRow.Cells("ES_ID").Value
                If TUNER_PRINT_ES_DETAILS_DELETE(pES_ID) Then
                    TUNER_PRINT_ES_DELETE(pES_ID)

                End If

                FillGridStampList()
                TunerEnabledButtons()
                isAction = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking a cell opens the current row for editing exactly as bEdit_Click does.
    ''' </summary>
    Private Sub gridStampList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridStampList.CellDoubleClick

        If gridStampList.CurrentRow IsNot Nothing Then
            isAction = True
            Dim frmES As FrmPrintES = New FrmPrintES(gridStampList.CurrentRow)
            frmES.ShowDialog()
            FillGridStampList()
            TunerEnabledButtons()
            isAction = False
        End If

    End Sub

    ''' <summary>
    ''' Runs whenever the current cell moves, including while the grid reloads. During an add, edit
    ''' or remove, isAction is set and the recomputation is left to that action.
    ''' </summary>
    Private Sub gridStampList_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridStampList.CurrentCellChanged

        If Not isAction Then
            TunerEnabledButtons()
        End If

    End Sub

    ''' <summary>
    ''' Choosing the dynamic stamp empties the stamp path and disables its browse button. Clearing
    ''' the choice enables the button again but does not restore the old path. An empty path with
    ''' the stamp flag set is what Save leaves in the settings to mean dynamic; the SPD, SVO and VBK
    ''' handlers below do the same.
    ''' </summary>
    Private Sub chkCreateES_PS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCreateES_PS.CheckedChanged
        If chkCreateES_PS.Checked Then
            tbPathEP_PS.Text = ""
            BtnPathEP_PS.Enabled = False
        Else
            BtnPathEP_PS.Enabled = True
        End If
    End Sub

    Private Sub chkCreateES_SPD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCreateES_SPD.CheckedChanged
        If chkCreateES_SPD.Checked Then
            tbPathEP_SPD.Text = ""
            BtnPathEP_SPD.Enabled = False
        Else
            BtnPathEP_SPD.Enabled = True
        End If
    End Sub

    Private Sub chkCreateES_SVO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCreateES_SVO.CheckedChanged
        If chkCreateES_SVO.Checked Then
            tbPathEP_SVO.Text = ""
            BtnPathEP_SVO.Enabled = False
        Else
            BtnPathEP_SVO.Enabled = True
        End If
    End Sub

    Private Sub chkCreateES_VBK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCreateES_VBK.CheckedChanged
        If chkCreateES_VBK.Checked Then
            tbPathEP_VBK.Text = ""
            BtnPathEP_VBK.Enabled = False
        Else
            BtnPathEP_VBK.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Blocks closing while the saved settings, not the current controls, call for a dynamic stamp
    ''' for some kind with no stamp row marked for it. As in Load, a set stamp flag with an empty
    ''' saved path means dynamic. Unsaved changes on the form are not considered, and only the first
    ''' kind that fails is reported.
    ''' </summary>
    Private Sub FrmPrintImage_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Example: gPR_EP_PS = "*" and gPath_EP_PS = "" with no row showing "*" in PRINT_PS
        ' cancels the close and shows the stamp list tab. A saved path or an unset flag lets this
        ' test pass. Lengths are taken untrimmed here, unlike in Load.
        If [GLOBAL].gPR_EP_PS.Length > 0 AndAlso [GLOBAL].gPath_EP_PS.Length = 0 Then

            If Not gridStampList.Rows.Cast(Of DataGridViewRow) _
                .Any(Function(r) r.Cells("PRINT_PS").FormattedValue = "*") Then
                Message.Information("Задайте у вновь созданного или одного из существующих динамически формируемых штампов признак ""Использовать при печати ПС"".", Me.Text)
                TabList.SelectedTab = TabESList
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' Same test for VBK, then SPD and SVO in turn, each on its own PRINT column.
        If [GLOBAL].gPR_EP_VBK.Length > 0 AndAlso [GLOBAL].gPath_EP_VBK.Length = 0 Then
            If Not gridStampList.Rows.Cast(Of DataGridViewRow) _
                 .Any(Function(r) r.Cells("PRINT_VBK").FormattedValue = "*") Then
                Message.Information("Задайте у вновь созданного или одного из существующих динамически формируемых штампов признак ""Использовать при печати ВБК"".", Me.Text)
                TabList.SelectedTab = TabESList
                e.Cancel = True
                Exit Sub
            End If
        End If

        If [GLOBAL].gPR_EP_SPD.Length > 0 AndAlso [GLOBAL].gPath_EP_SPD.Length = 0 Then
            If Not gridStampList.Rows.Cast(Of DataGridViewRow) _
                 .Any(Function(r) r.Cells("PRINT_SPD").FormattedValue = "*") Then
                Message.Information("Задайте у вновь созданного или одного из существующих динамически формируемых штампов признак ""Использовать при печати СПД"".", Me.Text)
                TabList.SelectedTab = TabESList
                e.Cancel = True
                Exit Sub
            End If
        End If

        If [GLOBAL].gPR_EP_SVO.Length > 0 AndAlso [GLOBAL].gPath_EP_SVO.Length = 0 Then
            If Not gridStampList.Rows.Cast(Of DataGridViewRow) _
                 .Any(Function(r) r.Cells("PRINT_SVO").FormattedValue = "*") Then
                Message.Information("Задайте у вновь созданного или одного из существующих динамически формируемых штампов признак ""Использовать при печати СВО"".", Me.Text)
                TabList.SelectedTab = TabESList
                e.Cancel = True
                Exit Sub
            End If
        End If


    End Sub
End Class

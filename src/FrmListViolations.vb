''' <summary>
''' A modal dialog for choosing which clauses of the regulations named in its comments to record
''' against the form that opened it. The caller sets NameFormFrom before showing the dialog. On
''' load, that name selects the caller's shared FLAG_ fields, and each set flag enables its matching
''' group. Include writes the check boxes back into the same flags and closes with OK. Do not
''' include closes with Cancel, and BtnCancel closes with Abort, so the caller can tell the three
''' outcomes apart.
''' </summary>
Public Class FrmListViolations
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Must be assigned before the form loads, because Load calls ToUpper on it and a Nothing value
    ''' would throw there. The comparison is case-insensitive, so "ps_credit" matches the
    ''' "PS_CREDIT" branch.
    ''' </summary>
    Public NameFormFrom As String 'Имя формы где нажата кнопка Обработать

    Private Sub FrmListViolationsForOplata_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only groups whose caller flag is True are enabled here; the code never disables a group,
        ' so clauses without a flag keep their designer state.
        Select Case NameFormFrom.ToUpper
            Case "PS_CONTRACT"
                'Инструкция Банка России № 117-И от 15.06.2004
                If FrmPS_Contract.FLAG_117_3_14 Then gb117_3_14.Enabled = True
                If FrmPS_Contract.FLAG_117_3_15 Then gb117_3_15.Enabled = True
                If FrmPS_Contract.FLAG_117_4_10 Then gb117_4_10.Enabled = True
            Case "PS_CREDIT"
                'Инструкция Банка России № 117-И от 15.06.2004
                If FrmPS_Credit.FLAG_117_3_14 Then gb117_3_14.Enabled = True
                If FrmPS_Credit.FLAG_117_3_15 Then gb117_3_15.Enabled = True
                If FrmPS_Credit.FLAG_117_4_10 Then gb117_4_10.Enabled = True
            ' This branch enables no group and reads no flags.
            Case "OPLATA"

            Case "SPR_VAL_OPR"
                'Инструкция Банка России № 117-И от 15.06.2004
                If FrmSPR_VAL_OPRD.FLAG_117_1_3 Then gb117_1_3.Enabled = True
                If FrmSPR_VAL_OPRD.FLAG_117_3_14 Then gb117_3_14.Enabled = True
                If FrmSPR_VAL_OPRD.FLAG_117_3_15 Then gb117_3_15.Enabled = True

            Case "SPR_CONFIRM"
                'Инструкция Банка России № 117-И от 15.06.2004
                If FrmSPR_CONFIRMD.FLAG_117_3_14 Then gb117_3_14.Enabled = True
                If FrmSPR_CONFIRMD.FLAG_117_3_15 Then gb117_3_15.Enabled = True
                'Положение Банка России № 258-П от 01.06.2004
                If FrmSPR_CONFIRMD.FLAG_258_2_4 Then gb258_2_4.Enabled = True
                If FrmSPR_CONFIRMD.FLAG_258_2_17 Then gb258_2_17.Enabled = True
            ' An unknown caller name only shows a developer message, and the dialog still opens
            ' with no group enabled by this code.
            Case Else
                MsgBox("Нет обработки для формы " & NameFormFrom & " FrmListViolationsForOplata_Load.", MsgBoxStyle.Information, "Информация для разработчиков")
        End Select
    End Sub

    Private Sub btnInclude_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInclude.Click
        ' When all eight boxes are unchecked the dialog shows a message and returns without
        ' setting DialogResult, so it stays open for another choice.
        If chk117_1_3.Checked = False And chk117_3_14.Checked = False And chk258_2_4.Checked = False And chk258_2_7.Checked = False And chk117_2_4.Checked = False And chk258_2_17.Checked = False And chk117_4_10.Checked = False And chk117_3_15.Checked = False Then
            MsgBox("Не указаны нормы нормативных правовых актов.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' The same branch keys as Load. Each branch writes back exactly the flags that Load read
        ' for that caller, so an unchecked box clears a flag that was set before.
        Select Case NameFormFrom.ToUpper
            Case "PS_CONTRACT"
                'Инструкция Банка России № 117-И от 15.06.2004
                FrmPS_Contract.FLAG_117_3_14 = chk117_3_14.Checked
                FrmPS_Contract.FLAG_117_3_15 = chk117_3_15.Checked
                FrmPS_Contract.FLAG_117_4_10 = chk117_4_10.Checked
            Case "PS_CREDIT"
                'Инструкция Банка России № 117-И от 15.06.2004
                FrmPS_Credit.FLAG_117_3_14 = chk117_3_14.Checked
                FrmPS_Credit.FLAG_117_3_15 = chk117_3_15.Checked
                FrmPS_Credit.FLAG_117_4_10 = chk117_4_10.Checked
            ' Writes no flags, but the dialog still closes with OK below.
            Case "OPLATA"

            Case "SPR_VAL_OPR"
                'Инструкция Банка России № 117-И от 15.06.2004
                FrmSPR_VAL_OPRD.FLAG_117_1_3 = chk117_1_3.Checked
                FrmSPR_VAL_OPRD.FLAG_117_3_14 = chk117_3_14.Checked
                FrmSPR_VAL_OPRD.FLAG_117_3_15 = chk117_3_15.Checked

            Case "SPR_CONFIRM"
                'Инструкция Банка России № 117-И от 15.06.2004
                FrmSPR_CONFIRMD.FLAG_117_3_14 = chk117_3_14.Checked
                FrmSPR_CONFIRMD.FLAG_117_3_15 = chk117_3_15.Checked
                'Положение Банка России № 258-П от 01.06.2004
                FrmSPR_CONFIRMD.FLAG_258_2_4 = chk258_2_4.Checked
                FrmSPR_CONFIRMD.FLAG_258_2_17 = chk258_2_17.Checked
            ' After this developer message the code still reaches the OK result, so the caller
            ' sees OK with none of its flags changed.
            Case Else
                MsgBox("Нет обработки для формы " & NameFormFrom & " btnInclude_Click.", MsgBoxStyle.Information, "Информация для разработчиков")

        End Select
        ' Setting DialogResult on a form shown modally closes it and returns OK to the caller's
        ' ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Abort is kept separate from the Cancel result of btnNotInclude.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Abort
    End Sub

    ''' <summary>
    ''' Each help button passes a page name built from the clause number in its own name, for
    ''' example 117_1_3 gives "117_1_3.htm".
    ''' </summary>
    Private Sub btnHelp_117_1_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_117_1_3.Click
        VK.ViewHelp("117_1_3.htm")
    End Sub

    Private Sub btnHelp_117_3_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_117_3_14.Click
        VK.ViewHelp("117_3_14.htm")
    End Sub

    Private Sub btnHelp_258_2_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_258_2_4.Click
        VK.ViewHelp("258_2_4.htm")
    End Sub

    Private Sub btnHelp_258_2_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_258_2_7.Click
        VK.ViewHelp("258_2_7.htm")
    End Sub

    Private Sub btnHelp_117_2_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_117_2_4.Click
        VK.ViewHelp("117_2_4.htm")
    End Sub

    Private Sub btnHelp_258_2_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_258_2_17.Click
        VK.ViewHelp("258_2_17.htm")
    End Sub

    Private Sub btnHelp_117_4_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_117_4_10.Click
        VK.ViewHelp("117_4_10.htm")
    End Sub

    Private Sub btnHelp_117_3_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_117_3_15.Click
        VK.ViewHelp("117_3_15.htm")
    End Sub

    Private Sub FrmListViolationsForOplata_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    ''' <summary>
    ''' Closes without writing any caller flag, so the flags keep the values they had before the
    ''' dialog opened.
    ''' </summary>
    Private Sub btnNotInclude_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotInclude.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' A box that becomes enabled is ticked. When Load enables a group, any contained check box
    ''' whose own Enabled is set is also reported as enabled, so the clause starts out selected.
    ''' Turning Enabled off leaves Checked unchanged.
    ''' </summary>
    Private Sub chk117_1_3_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk117_1_3.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk117_1_3.Enabled = True Then chk117_1_3.Checked = True
    End Sub

    Private Sub chk117_2_4_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk117_2_4.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk117_2_4.Enabled = True Then chk117_2_4.Checked = True
    End Sub

    Private Sub chk117_3_14_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk117_3_14.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk117_3_14.Enabled = True Then chk117_3_14.Checked = True
    End Sub

    Private Sub chk117_3_15_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk117_3_15.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk117_3_15.Enabled = True Then chk117_3_15.Checked = True
    End Sub

    Private Sub chk117_4_10_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk117_4_10.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk117_4_10.Enabled = True Then chk117_4_10.Checked = True
    End Sub

    Private Sub chk258_2_4_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk258_2_4.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk258_2_4.Enabled = True Then chk258_2_4.Checked = True
    End Sub

    ''' <summary>
    ''' The same auto-tick rule applies, although Load never enables a group for 258_2_7 and Include
    ''' never writes this box to a caller flag.
    ''' </summary>
    Private Sub chk258_2_7_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk258_2_7.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk258_2_7.Enabled = True Then chk258_2_7.Checked = True
    End Sub

    ''' <summary>
    ''' The same rule applies. Enabling gb258_2_17 for the SPR_CONFIRM caller pre-ticks this box,
    ''' and Include then writes it to FLAG_258_2_17.
    ''' </summary>
    Private Sub chk258_2_17_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk258_2_17.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk258_2_17.Enabled = True Then chk258_2_17.Checked = True
    End Sub

End Class

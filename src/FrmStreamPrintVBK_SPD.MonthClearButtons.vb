' Lets the user fill in or blank the date filter text boxes on this form. Each month button passes
' its text box's trimmed text to a modal FrmMonth dialog. Once the dialog closes, the handler
' reads the dialog's sDate and writes it back trimmed, but only when it is not blank, so a blank
' result keeps the old entry. Each clear button empties one text box directly. The handlers share
' only the text boxes, and each dialog is created, shown, read and disposed within one click.
Imports BCCAS

Partial Public Class FrmStreamPrintVBK_SPD
    Inherits System.Windows.Forms.Form

    Private Sub btnMonth_LAST_EVENT_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_LAST_EVENT_BEG.Click
        Dim sDate As String
        sDate = tbLAST_EVENT_BEG.Text.Trim
        ' The seed is the trimmed text, so a box holding " x " reaches the dialog as "x"; an empty
        ' box passes an empty string.
        Dim frm As New FrmMonth(sDate, False)
        frm.ShowDialog()

        ' IIf evaluates both branches and returns Object, which is converted back to String for
        ' Text. An sDate of "" or only spaces fails the length test and keeps the previous text,
        ' while any other value replaces it without its outer spaces.
        tbLAST_EVENT_BEG.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbLAST_EVENT_BEG.Text)
        ' A form shown with ShowDialog is only hidden when it closes, not disposed, so it is
        ' disposed here after its sDate has been read.
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Same pick-or-keep steps as the LAST_EVENT_BEG handler, targeting tbD_CLOSE_END.
    ''' </summary>
    Private Sub btnMonth_D_CLOSE_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_CLOSE_END.Click
        Dim sDate As String
        sDate = tbD_CLOSE_END.Text.Trim
        Dim frm As New FrmMonth(sDate, False)
        frm.ShowDialog()

        tbD_CLOSE_END.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_CLOSE_END.Text)
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Same pick-or-keep steps, targeting tbD_OFORM_PEREVOD_END.
    ''' </summary>
    Private Sub btnMonth_D_OFORM_PEREVOD_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_OFORM_PEREVOD_END.Click
        Dim sDate As String
        sDate = tbD_OFORM_PEREVOD_END.Text.Trim
        Dim frm As New FrmMonth(sDate, False)
        frm.ShowDialog()

        tbD_OFORM_PEREVOD_END.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_OFORM_PEREVOD_END.Text)
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Same pick-or-keep steps, targeting tbD_PS_MOD_END.
    ''' </summary>
    Private Sub btnMonth_D_PS_MOD_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_PS_MOD_END.Click
        Dim sDate As String
        sDate = tbD_PS_MOD_END.Text.Trim
        Dim frm As New FrmMonth(sDate, False)
        frm.ShowDialog()

        tbD_PS_MOD_END.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_PS_MOD_END.Text)
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Same pick-or-keep steps, targeting tbD_ACCEPT_SPD_END.
    ''' </summary>
    Private Sub btnMonth_D_ACCEPT_SPD_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_ACCEPT_SPD_END.Click
        Dim sDate As String
        sDate = tbD_ACCEPT_SPD_END.Text.Trim
        Dim frm As New FrmMonth(sDate, False)
        frm.ShowDialog()

        tbD_ACCEPT_SPD_END.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_ACCEPT_SPD_END.Text)
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Same pick-or-keep steps, targeting tbD_ACCEPT_SVO_END.
    ''' </summary>
    Private Sub btnMonth_D_ACCEPT_SVO_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_ACCEPT_SVO_END.Click
        Dim sDate As String
        sDate = tbD_ACCEPT_SVO_END.Text.Trim
        Dim frm As New FrmMonth(sDate, False)
        frm.ShowDialog()

        tbD_ACCEPT_SVO_END.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_ACCEPT_SVO_END.Text)
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Same pick-or-keep steps, targeting tbLAST_EVENT_END.
    ''' </summary>
    Private Sub btnMonth_LAST_EVENT_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_LAST_EVENT_END.Click
        Dim sDate As String
        sDate = tbLAST_EVENT_END.Text.Trim
        Dim frm As New FrmMonth(sDate, False)
        frm.ShowDialog()

        tbLAST_EVENT_END.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbLAST_EVENT_END.Text)
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' The month handlers never write a blank value, so this sets an empty string directly, with no
    ''' dialog and no check of the current text.
    ''' </summary>
    Private Sub btnClearD_CLOSE_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearD_CLOSE_BEG.Click
        tbD_CLOSE_BEG.Text = ""
    End Sub

    Private Sub btnClearD_OFORM_PEREVOD_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearD_OFORM_PEREVOD_BEG.Click
        tbD_OFORM_PEREVOD_BEG.Text = ""
    End Sub

    Private Sub btnClearD_PS_MOD_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearD_PS_MOD_BEG.Click
        tbD_PS_MOD_BEG.Text = ""
    End Sub

    Private Sub btnClearD_ACCEPT_SPD_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearD_ACCEPT_SPD_BEG.Click
        tbD_ACCEPT_SPD_BEG.Text = ""
    End Sub

    Private Sub btnClearD_ACCEPT_SVO_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearD_ACCEPT_SVO_BEG.Click
        tbD_ACCEPT_SVO_BEG.Text = ""
    End Sub

    Private Sub btnClearLAST_EVENT_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLAST_EVENT_BEG.Click
        tbLAST_EVENT_BEG.Text = ""
    End Sub

    ''' <summary>
    ''' The END clear handlers mirror the BEG ones above, each emptying only its own text box.
    ''' </summary>
    Private Sub btnClearD_CLOSE_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearD_CLOSE_END.Click
        tbD_CLOSE_END.Text = ""
    End Sub

    Private Sub btnClearD_OFORM_PEREVOD_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearD_OFORM_PEREVOD_END.Click
        tbD_OFORM_PEREVOD_END.Text = ""
    End Sub

    Private Sub btnClearD_PS_MOD_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearD_PS_MOD_END.Click
        tbD_PS_MOD_END.Text = ""
    End Sub

    Private Sub btnClearD_ACCEPT_SPD_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearD_ACCEPT_SPD_END.Click
        tbD_ACCEPT_SPD_END.Text = ""
    End Sub

    Private Sub btnClearD_ACCEPT_SVO_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearD_ACCEPT_SVO_END.Click
        tbD_ACCEPT_SVO_END.Text = ""
    End Sub

    ''' <summary>
    ''' Clearing has no effect on any other box, so a range can be left open at one end.
    ''' </summary>
    Private Sub btnClearLAST_EVENT_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLAST_EVENT_END.Click
        tbLAST_EVENT_END.Text = ""
    End Sub

End Class

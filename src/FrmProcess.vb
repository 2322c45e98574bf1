''' <summary>
''' A progress dialog whose constructor sets the caption and, given a positive maximum, a continuous
''' bar starting at zero. Callers then call IncrementStatusBar once per finished unit, which
''' advances the bar and paints an "n / max" count on it with a Graphics object created in the
''' constructor and released on Disposed. A user's close attempt is refused outright when closing is
''' disallowed, or confirmed with a Yes/No prompt otherwise, unless DialogResult is already OK.
''' </summary>
Public Class FrmProcess
    Private _close As Boolean
    Private _curStatus As Int32
    Private gr As Graphics

#Region "Constructors"
    Public Sub New(ByVal action As String, Optional ByVal maxValue As Int32 = 0, _
            Optional ByVal CloseAbility As Boolean = True)

        InitializeComponent()
        Me.Text = action

        'With a known maximum the progress bar runs in continuous style, otherwise in marquee style
        If maxValue > 0 Then
            progress.Style = ProgressBarStyle.Continuous
            progress.Step = 1
            progress.Minimum = 0
            progress.Maximum = maxValue
            _curStatus = 0
        End If

        '------------------------------------------------------------
        'Determine if the user may interrupt the process
        _close = CloseAbility
        ' Kept for the form's lifetime so each increment can draw without creating a new Graphics.
        gr = progress.CreateGraphics()
    End Sub
#End Region

#Region "form overrides"
    Private Sub FrmProcess_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) _
        Handles Me.FormClosing

        ' Only user-initiated closes are intercepted, and setting DialogResult to OK lets code
        ' close the form without a prompt.
        If e.CloseReason = CloseReason.UserClosing AndAlso _
            Not Me.DialogResult = Windows.Forms.DialogResult.OK AndAlso Not _close Then

            MessageBox.Show("Дождитесь завершения процесса """ & Me.Text & """.", _
                Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

            e.Cancel = True
        ElseIf e.CloseReason = CloseReason.UserClosing AndAlso _
            Not Me.DialogResult = Windows.Forms.DialogResult.OK AndAlso _
            MessageBox.Show("Вы уверены, что хотите прервать процесс """ & Me.Text & """?", _
            Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then

            ' Answering No keeps the dialog open, while Yes falls through and the close goes
            ' ahead.
            e.Cancel = True
            Return
        End If
    End Sub

    Private Sub FrmProcess_Disposed(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Me.Disposed

        If gr IsNot Nothing Then
            gr.Dispose()
            gr = Nothing
        End If
    End Sub
#End Region

#Region "methods"
    Public Sub IncrementStatusBar()
        Dim txtSpec As String

        progress.PerformStep()
        ' After 3 calls with a maximum of 10, the text reads "3 / 10".
        _curStatus += 1

        txtSpec = _curStatus.ToString() & " / " & progress.Maximum.ToString()
        ' The text is centred on the bar by subtracting half its measured size from half the bar's
        ' size.
        gr.DrawString(txtSpec, SystemFonts.DefaultFont, Brushes.Black, _
            New PointF(CSng((progress.Width / 2) - _
                    (gr.MeasureString(txtSpec, SystemFonts.DefaultFont).Width / 2)), _
                    CSng((progress.Height / 2) - _
                    (gr.MeasureString(txtSpec, SystemFonts.DefaultFont).Height / 2))))
    End Sub
#End Region

End Class

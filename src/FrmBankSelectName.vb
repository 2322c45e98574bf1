''' <summary>
''' Lets the user pick one of three bank names, gBankName, gBankName_S or gBankName_B, through radio
''' buttons that copy the chosen name into the lbNameB label. OK returns the trimmed label text
''' through NameBank with DialogResult.OK; Cancel empties NameBank and returns DialogResult.Cancel.
''' </summary>
Public Class FrmBankSelectName
    Private _NameBank As String = ""
    Public Property NameBank() As String
        Get
            Return _NameBank
        End Get

        Set(ByVal Value As String)

        End Set
    End Property

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The result comes from the label, not from which radio button is checked, so whatever
        ' Load or the last radio handler wrote is what NameBank returns.
        _NameBank = Me.lbNameB.Text.Trim()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        _NameBank = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FrmBankSelectName_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lbNameB.Text = gBankName
        ' Alternative names that are empty or only spaces cannot be picked, while gBankName is
        ' shown without that check.
        If gBankName_S.Trim.Length = 0 Then
            Me.rbtnNameB_S.Enabled = False
        End If
        If gBankName_B.Trim.Length = 0 Then
            Me.rbtnNameB_B.Enabled = False
        End If
    End Sub

    Private Sub rbtnNameB_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnNameB.CheckedChanged
        Me.lbNameB.Text = gBankName
    End Sub

    Private Sub rbtnNameB_S_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnNameB_S.CheckedChanged
        Me.lbNameB.Text = gBankName_S

    End Sub

    Private Sub rbtnNameB_B_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnNameB_B.CheckedChanged
        Me.lbNameB.Text = gBankName_B
    End Sub
End Class

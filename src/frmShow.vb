''' <summary>
''' Form that displays passed text in rtbShow, captioned with the optional header.
''' </summary>
Public Class FrmShow
    Dim sParentForm As String

    Public Sub New(ByRef Text As String, _
            ByVal ParentForm As String, _
            Optional ByVal sHeader As String = "")
        InitializeComponent()
        rtbShow.Text = Text
        sParentForm = ParentForm
        Me.Text = sHeader
    End Sub
End Class

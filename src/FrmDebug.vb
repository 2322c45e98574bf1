''' <summary>
''' Debug window that hides rather than closes, so one instance can be shown again; its clear button
''' empties the tb text box.
''' </summary>
Public Class FrmDebug
    Private sText As String

    Public Sub New()
        ' Для проектирования этого вызова требуется конструктор форм Windows Forms.
        InitializeComponent()
    End Sub

    Private Sub FrmDebug_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Hide()
        ' Without this cancel, closing would dispose the form.
        e.Cancel = True
    End Sub

    Public Sub AddText(ByVal sText As String)
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tb.Clear()
    End Sub
End Class

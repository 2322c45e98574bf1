' Windows Forms window whose constructor builds its controls, and whose Dispose frees the
' components container, if one exists and disposal is explicit, before the base form cleans up.
Partial Public Class FrmTunerDir
    Inherits System.Windows.Forms.Form

    Private FlagForPaint As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

' Releases the form's designer components when the form is disposed, and holds a set of shared
' Boolean flags that all start as False.
Partial Public Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These flags are Shared, so each one holds a single value for every instance of the form and
    ''' keeps that value after a form is disposed.
    ''' </summary>
    Public Shared FLAG_138_6_12_1 As Boolean = False
    Public Shared FLAG_138_6_12_4 As Boolean = False
    Public Shared FLAG_138_14_2 As Boolean = False
    Public Shared FLAG_138_8_4 As Boolean = False
    Public Shared FLAG_138_8_8 As Boolean = False
    Public Shared FLAG_181_5_7_1 As Boolean = False
    Public Shared FLAG_181_5_7_2 As Boolean = False
    Public Shared FLAG_181_5_7_3 As Boolean = False
    Public Shared FLAG_181_5_7_5 As Boolean = False
    Public Shared FLAG_181_5_7_6 As Boolean = False
    Public Shared FLAG_181_5_7_7 As Boolean = False
    Public Shared FLAG_181_5_7_8 As Boolean = False
    Public Shared FLAG_181_5_10 As Boolean = False
    Public Shared FLAG_181_10_2_5 As Boolean = False
    Public Shared FLAG_181_12_1 As Boolean = False
    Public Shared FLAG_181_7_4 As Boolean = False
    Public Shared FLAG_181_7_8 As Boolean = False
    Public Shared FLAG_181_7_9 As Boolean = False

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is touched only when disposing is True, meaning an explicit Dispose call
            ' rather than the finalizer, where other managed objects may already be gone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base Form release its own resources even if disposing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

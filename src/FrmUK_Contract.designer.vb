Partial Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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

End Class

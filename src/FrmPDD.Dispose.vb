' Part of the FrmPDD form that declares process-wide shared state and releases the form's
' component container on disposal. The Boolean flags and the pGTD_ID string are shared by every
' FrmPDD instance, and none is changed in this file.
Imports BCCAS.MAIN
Imports System.Data.SqlClient
Imports BCCAS.Data
Imports System.Security.Cryptography
Partial Public Class FrmPDD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each shared flag starts False and keeps one value across all instances until other code sets
    ''' it.
    ''' </summary>
    Public Shared FLAG_117_3_14 As Boolean = False
    Public Shared FLAG_117_3_15 As Boolean = False
    Public Shared FLAG_258_2_4 As Boolean = False
    Public Shared FLAG_258_2_17 As Boolean = False
    Public Shared FLAG_138_9_1_2 As Boolean = False
    Public Shared FLAG_138_9_2_1 As Boolean = False
    Public Shared FLAG_138_9_2_2 As Boolean = False
    Public Shared FLAG_138_6_5_4 As Boolean = False
    Public Shared FLAG_138_6_5_5 As Boolean = False
    Public Shared FLAG_138_6_5_6 As Boolean = False
    Public Shared FLAG_138_6_5_7 As Boolean = False
    Public Shared FLAG_138_9_7 As Boolean = False
    Public Shared FLAG_138_9_8 As Boolean = False
    Public Shared FLAG_181_5_7_5 As Boolean = False
    Public Shared FLAG_181_5_7_6 As Boolean = False
    Public Shared FLAG_181_5_7_7 As Boolean = False
    Public Shared FLAG_181_5_7_8 As Boolean = False
    Public Shared FLAG_181_8_2_1 As Boolean = False
    Public Shared FLAG_181_8_2_2 As Boolean = False
    Public Shared FLAG_181_8_7 As Boolean = False
    Public Shared FLAG_181_8_8 As Boolean = False
    ''' <summary>
    ''' Shared identifier string that starts empty.
    ''' </summary>
    Public Shared pGTD_ID As String = ""

    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Components are disposed only on an explicit Dispose call and only when the container was
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own resources are released even without
        ' components.
        MyBase.Dispose(disposing)
    End Sub

End Class

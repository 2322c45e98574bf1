' Declares a Windows Forms form's controls, a Dispose override that releases its designer
' component container, and shared and per-instance state. The Shared DataSet and Boolean flags
' belong to the type rather than to one form, so every instance and any other code in the assembly
' read and write the same values. Those values outlive a closed or disposed form.
Imports BCCAS.Data
Imports BCCAS
Imports BCCAS.MainFunction
Imports ELSANOR.FunctionLocal
Partial Public Class FrmSPR_VAL_OPRD_138I
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to this control's events with a Handles clause, and
    ''' Friend exposes the control to the whole assembly.
    ''' </summary>
    Friend WithEvents tbSPR_GUID As System.Windows.Forms.TextBox
    Friend WithEvents txtSPR_GUID As System.Windows.Forms.Label

    ''' <summary>
    ''' The container is released only when disposing is True, meaning Dispose was called
    ''' explicitly, and not on the finalizer path. The Nothing check covers a form whose container
    ''' was never created, and MyBase.Dispose always runs so the base Form frees its handle and
    ''' child controls.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label


    ''' <summary>
    ''' Created once at type initialization and never reset here, so tables added by one form stay
    ''' for later instances until code clears them.
    ''' </summary>
    Public Shared DS_PS As New DataSet

    ''' <summary>
    ''' Every flag starts False, and one set True stays True for all later instances until code
    ''' resets it.
    ''' </summary>
    Public Shared FLAG_138_2_3 As Boolean = False
    Public Shared FLAG_138_2_5 As Boolean = False
    Public Shared FLAG_138_2_6 As Boolean = False
    Public Shared FLAG_138_2_9 As Boolean = False
    Public Shared FLAG_138_3_8 As Boolean = False
    Public Shared FLAG_138_3_10 As Boolean = False
    Public Shared FLAG_138_3_11 As Boolean = False
    Public Shared FLAG_138_3_15 As Boolean = False
    Public Shared FLAG_138_6_5_1 As Boolean = False
    Public Shared FLAG_138_6_5_2 As Boolean = False
    Public Shared FLAG_138_6_5_3 As Boolean = False
    Public Shared FLAG_138_11_10 As Boolean = False
    Public Shared FLAG_138_12_5 As Boolean = False
    Public Shared FLAG_138_12_6 As Boolean = False
    Public Shared FLAG_138_16_3 As Boolean = False

    Public Shared FLAG_181_2_1 As Boolean = False
    Public Shared FLAG_181_2_20 As Boolean = False
    Public Shared FLAG_181_2_22 As Boolean = False
    Public Shared FLAG_181_2_23 As Boolean = False
    Public Shared FLAG_181_5_7_1 As Boolean = False
    Public Shared FLAG_181_5_7_2 As Boolean = False

    Public Shared FLAG_181_5_7_3 As Boolean = False
    Public Shared FLAG_181_5_7_4 As Boolean = False


    Public Shared FLAG_181_10_4 As Boolean = False
    Public Shared FLAG_181_10_5 As Boolean = False
    Public Shared FLAG_181_10_11 As Boolean = False
    Public Shared FLAG_181_10_13 As Boolean = False
    Public Shared FLAG_181_14_2 As Boolean = False


    Public Shared FLAG_117_3_15 As Boolean = False

    ''' <summary>
    ''' Per-instance and Nothing until assigned, so invoking it before assignment throws a
    ''' NullReferenceException.
    ''' </summary>
    Private _userOperation As Action
    ''' <summary>
    ''' These integers default to 0 until assigned.
    ''' </summary>
    Private _resident_id As Integer
    Private _spr_id As Integer
    Private _vo_id As Integer
End Class

' Declares a Windows Forms form with a tab control, a tooltip, a group box of text boxes and
' labels, two integer identifiers and three counters, and releases its component container on
' disposal.
Partial Public Class FrmRaspOplataOplata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components that must be disposed with the form; it may stay Nothing, which Dispose
    ''' checks.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTipKODD As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents GBoxRaspred As System.Windows.Forms.GroupBox
    Friend WithEvents TxtRasp_VALK As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TxtRasp_SUMK_Ostatok As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TxtRasp_SUMK_Raspred_All As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private _resident_id As Integer
    Private _opl_id As Integer

    ''' <summary>
    ''' These three counters start at zero, the Integer default.
    ''' </summary>
    Private intCountPForAction As Integer
    Private intCountPFinishedOK As Integer
    Private intCountPFinishedBAD As Integer

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call (disposing True), not during
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases, so the form's own resources are still released.
        MyBase.Dispose(disposing)
    End Sub

End Class

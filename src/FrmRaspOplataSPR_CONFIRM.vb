' Part of a Windows Forms form that declares its tooltip, tab control, group box, text boxes and
' labels, along with private integer and string fields, and releases its component container when
' the form is disposed.
Partial Public Class FrmRaspOplataSPR_CONFIRM
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose call (disposing True), and the
        ' null check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in both cases, after the container is released.
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTipKODD As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents GBoxRaspred As System.Windows.Forms.GroupBox
    Friend WithEvents TxtRasp_VALK As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TxtRasp_SUMK_Raspred_PD As System.Windows.Forms.TextBox

    Private _resident_id As Integer
    Private _opl_id As Integer
    Private _dog_id As Integer
    Private _vid_kontr As String

    Private intCountPDForAction As Integer
    Private intCountPDFinishedOK As Integer
    Private intCountPDFinishedBAD As Integer

End Class

' Declares a Windows Forms dialog whose controls are mostly check boxes, each paired with a group
' box named by the same numeric suffix, alongside the btnInclude and BtnCancel buttons and a
' Panel1. The constructor must call InitializeComponent before any control field is used, since
' the fields stay Nothing until then. Dispose releases the designer component container and then
' the base form.
Partial Public Class FrmListViolations_SVO_OPLATA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and settable by any caller before or after the form is shown; nothing in this class
    ''' reads or writes it.
    ''' </summary>
    Public NameFormFrom As String

    ''' <summary>
    ''' InitializeComponent is what assigns every WithEvents field below, so any code placed here
    ''' that touches a control has to come after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is created only when the designer needs one, so it can be Nothing; the
        ' check also skips it when disposing is False, because managed objects must not be touched
        ' on the finalizer path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form always releases its window handle and child
        ' controls, whatever the branch above did.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' WithEvents makes any Handles clause on this field rewire automatically whenever the field is
    ''' reassigned, so handlers follow the control instead of being attached by hand.
    ''' </summary>
    Friend WithEvents chk138_3_10 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents gb138_3_10 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' btnInclude and BtnCancel are the dialog's two buttons; whatever they do is wired through
    ''' their WithEvents fields.
    ''' </summary>
    Friend WithEvents btnInclude As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents gb138_3_15 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_3_15 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_2_3 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_2_3 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_2_5 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_2_5 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_2_9 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_2_9 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_3_8 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_3_8 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_6_5_1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_6_5_1 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_6_5_2 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_6_5_2 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_6_5_3 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_6_5_3 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_11_10 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_11_10 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_12_5 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_12_5 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_12_6 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_12_6 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_16_3 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_16_3 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_2_6 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_2_6 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_3_11 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_3_11 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' GroupBox2 holds the second set of paired controls, whose names start with 181 rather than
    ''' the 138 prefix used in the first set.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents gb181_5_7_4 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_4 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_2_22 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_2_22 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' GroupBox5 and CheckBox3 keep default designer names, unlike their neighbours, so no suffix
    ''' links them to the numbered pairs.
    ''' </summary>
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_14_2 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_14_2 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_10_13 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_10_13 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_10_11 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_10_11 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_10_5 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_10_5 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_5_7_2 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_2 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_5_7_1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_1 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_2_20 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_2_20 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_2_1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_2_1 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_10_4 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_10_4 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_5_7_3 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_3 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_2_23 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_2_23 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This group box has no matching chk181_2_24 field in this class, so it does not follow the
    ''' check box pairing the other numbered boxes use.
    ''' </summary>
    Friend WithEvents gb181_2_24 As System.Windows.Forms.GroupBox
End Class

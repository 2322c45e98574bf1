' Designer half of a Windows Forms form: it declares Shared data and flags common to every
' instance, per-instance fields, and the WithEvents control fields, and it releases the designer
' component container when the form is disposed.
Imports BCCAS

Partial Public Class FrmSPR_VAL_OPRD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared members exist once per process, so this DataSet and the flags below keep their values
    ''' across every instance of the form, even after one closes; each flag starts False.
    ''' </summary>
    Public Shared DS_PS As New DataSet
    Public Shared FLAG_117_1_3 As Boolean = False
    Public Shared FLAG_117_3_14 As Boolean = False
    Public Shared FLAG_117_3_15 As Boolean = False

    ''' <summary>
    ''' These are per-instance fields, unlike the Shared ones above, so two open copies of the form
    ''' can hold different ids and delegates.
    ''' </summary>
    Private _userOperation As Action
    Private _resident_id As Integer
    Private _spr_id As Integer
    Private _vo_id As Integer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind to these controls, and assigning a new
    ''' control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOLUpolnomB As System.Windows.Forms.TextBox
    Friend WithEvents cmbFIOUpolnomB As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOLUpolnomR1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbFIOUpolnomR1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFIOUpolnomR2 As System.Windows.Forms.ComboBox
    Friend WithEvents tbDOLUpolnomR2 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on explicit disposal, because when disposing is False the
        ' managed objects it holds may already be finalized.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on both paths so the base Form still releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents па As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class

' Partial Windows Forms form that holds an Action delegate, integer identifiers and a string as
' private state, along with labelled text boxes and combo boxes as designer controls. It also
' exposes four public shared Boolean flags, and its Dispose override frees the components
' container before the base form is disposed.
Partial Public Class FrmSPR_CONFIRMD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Action is a parameterless delegate with no return value; it stays Nothing until something
    ''' assigns it.
    ''' </summary>
    Private _userOperation As Action
    Private _resident_id As Integer
    Private _ps_id As Integer
    Private _spr_id As Integer
    Private _pd_id As Integer
    Private sD_PS As String

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbNumberSpravki As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED As System.Windows.Forms.TextBox
    Friend WithEvents tbSUMK As System.Windows.Forms.TextBox
    Friend WithEvents tbSUMP As System.Windows.Forms.TextBox
    Friend WithEvents cmbNameVALP As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVALP As System.Windows.Forms.ComboBox
    Friend WithEvents tbNPP As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    ''' <summary>
    ''' Shared, so one value is seen by every instance of this form and by outside code; each starts
    ''' False.
    ''' </summary>
    Public Shared FLAG_117_3_14 As Boolean = False
    Public Shared FLAG_117_3_15 As Boolean = False

    ''' <summary>
    ''' Like the two flags above, these belong to the class, so setting one affects all open forms
    ''' until it is reset.
    ''' </summary>
    Public Shared FLAG_258_2_4 As Boolean = False
    Public Shared FLAG_258_2_17 As Boolean = False

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when the designer created no container, and it is released only on
        ' explicit disposal, not when disposing is False.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base Form disposal runs in every case, so controls and the window handle are released
        ' even without a container.
        MyBase.Dispose(disposing)
    End Sub

End Class

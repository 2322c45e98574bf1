' Declares the controls of a designer-generated Windows form: buttons, text boxes, combo boxes,
' labels, and a check box inside a group box. It also holds two private fields, a callback and an
' integer.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmRESIDENT
    Inherits System.Windows.Forms.Form

    'Necessary for the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls with Handles clauses.
    ''' </summary>
    Friend WithEvents dateSelectDREG_BANK As Button
    Friend WithEvents buttonToOpenUK As Button
    Friend WithEvents buttonToAllUK As Button
    Friend WithEvents tbSUB As TextBox
    Friend WithEvents tbLIVE_SUB As TextBox
    Friend WithEvents tbNSET As TextBox
    Friend WithEvents txtGroups As Label
    Friend WithEvents tbGroups As TextBox
    Friend WithEvents cmbVID As ComboBox
    Friend WithEvents txtVID As Label
    Friend WithEvents cmbFLP_PRIZ As ComboBox
    Friend WithEvents txtFLP_PRIZ As Label
    Friend WithEvents tbINDEX As TextBox
    Friend WithEvents txtINDEX As Label
    Friend WithEvents tbLIVE_INDEX As TextBox
    Friend WithEvents txtLIVE_INDEX As Label
    Friend WithEvents dateD_LOAD As TextBox
    Friend WithEvents txtD_LOAD As Label
    Friend WithEvents groupPR_LIST_U771 As GroupBox
    Friend WithEvents cbPR_LIST_U771 As CheckBox
    Friend WithEvents txtPR_LIST_U771 As Label

    ''' <summary>
    ''' Being ReadOnly, this delegate can only be assigned during construction and is never replaced
    ''' afterwards.
    ''' </summary>
    Private ReadOnly _userOperation As Action

    ''' <summary>
    ''' Stays zero until assigned, since Integer fields default to zero.
    ''' </summary>
    Private _residentID As Integer

End Class

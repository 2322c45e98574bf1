' Partial Windows Forms form class that holds private integer identifiers, an Action delegate, a
' string field and WithEvents control references, and merges with any other Partial declarations
' of this class.
Imports System.Data.SqlClient
Imports BCCAS.MessagesModule
Imports BCCAS.SharedDll
Imports BCCAS.Constants
Imports System.ComponentModel

Partial Public Class FrmSPR_CONFIRMD_138I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parameterless Action delegate; invoking it while it is still Nothing raises a
    ''' NullReferenceException.
    ''' </summary>
    Private _userOperation As Action
    ''' <summary>
    ''' These Integer fields start at 0 until assigned.
    ''' </summary>
    Private _resident_id As Integer
    Private _ps_id As Integer
    Private _spr_id As Integer
    Private _pd_id As Integer
    Private NPP_Saved As Integer 'Номер последнего объекта

    ''' <summary>
    ''' Starts as Nothing until assigned.
    ''' </summary>
    Private sD_PS As String

    'FORMER

    Friend WithEvents tbN_KOR As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents tbN_KOR_GTD As System.Windows.Forms.TextBox
    Friend WithEvents tbU_ISB_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtU_ISB_ID As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents tbSPR_GUID As System.Windows.Forms.TextBox
    Friend WithEvents txtSPR_GUID As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tbVEKSEL As System.Windows.Forms.TextBox
    Friend WithEvents tbPRIM_VBK_Full As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents tbPR1_DU As System.Windows.Forms.TextBox
    Friend WithEvents tbPR_DU As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label

End Class

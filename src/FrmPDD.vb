' Holds the state of a Windows Forms form in private string, array, integer and delegate fields
' and in WithEvents controls, among them a group box with third-party text boxes, labels, buttons
' and a combo box, so event handlers can attach to each control through Handles clauses.
Partial Public Class FrmPDD
    Inherits System.Windows.Forms.Form

    Private sD_PS As String
    ''' <summary>
    ''' Declared without bounds, so this array and the Color array below are Nothing until assigned,
    ''' and indexing either one before that throws a NullReferenceException.
    ''' </summary>
    Private aPS_ID_FrmPD() As Integer
    Private aPS_COLOR_FrmPD() As Color
    ''' <summary>
    ''' Dim at class level makes this field Private, like the fields above it.
    ''' </summary>
    Dim strD_DOC As String

    ''' <summary>
    ''' WithEvents means that assigning a new control to any of these fields detaches the
    ''' Handles-clause handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents gbTHIRD_PARTY As System.Windows.Forms.GroupBox
    Friend WithEvents tbTHIRD_PARTY_KODS_NAME As System.Windows.Forms.TextBox
    Friend WithEvents tbTHIRD_PARTY_KODS As System.Windows.Forms.TextBox
    Friend WithEvents btnFindThirdParty As System.Windows.Forms.Button
    Friend WithEvents txtTHIRD_PARTY As System.Windows.Forms.Label
    Friend WithEvents txtTHIRD_PARTY_KODS As System.Windows.Forms.Label
    Friend WithEvents tbTHIRD_PARTY_INN As System.Windows.Forms.TextBox
    Friend WithEvents txtTHIRD_PARTY_INN As System.Windows.Forms.Label
    Friend WithEvents btnAddThirdParty As System.Windows.Forms.Button
    Friend WithEvents cmbTHIRD_PARTY As System.Windows.Forms.ComboBox

    Private components As System.ComponentModel.IContainer

    Friend WithEvents tbSUMK As System.Windows.Forms.TextBox
    Friend WithEvents tbSUMP As System.Windows.Forms.TextBox
    Friend WithEvents cmbNameVALP As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVALP As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lbN_GTD As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbN_GTD As System.Windows.Forms.TextBox
    Friend WithEvents cmbKODD As System.Windows.Forms.ComboBox
    Friend WithEvents tbD_DOC As System.Windows.Forms.TextBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents chkKOR As System.Windows.Forms.CheckBox
    Friend WithEvents cmbVALK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameVALK As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbTYPE As System.Windows.Forms.ComboBox
    Friend WithEvents tbPrim As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbDIRECTION As System.Windows.Forms.ComboBox
    Friend WithEvents btnTuner As System.Windows.Forms.Button
    Friend WithEvents tbUNI_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbTYPES_CONFIRM As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' A parameterless delegate that stays Nothing until assigned, so invoking it before then
    ''' throws a NullReferenceException.
    ''' </summary>
    Private _userOperation As Action
    ''' <summary>
    ''' These integer fields hold 0 until they are set.
    ''' </summary>
    Private _resident_id As Integer
    Private _pd_id As Integer
    Private _ps_id As Integer
End Class

' Declares the fields of a Windows Forms window whose tab pages group resident details, foreign
' partner details, contract details, additional information and signatures. Private fields hold
' the resident identifier, the record identifier and three authorised-person identifiers. They
' also hold a deferred user action, the record type as it stood before editing, and an array of
' closing-reason codes. Every control field is declared WithEvents, so Handles clauses anywhere in
' the partial class can attach to its events, and assigning a new control to such a field moves
' those handlers to it.
Imports BCCAS.Data

Partial Public Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

    ''' <summary>Действие пользователя, требующее выполнения</summary>
    Private ReadOnly _userOperation As Action
    ''' <summary>ID резидента</summary>
    Private _resident_id As Integer
    ''' <summary>ID ПС</summary>
    Private _ps_id As Integer
    ''' <summary>ID текущего доверенного лица</summary>
    Private CurUpolnomBID As Integer
    ''' <summary>ID текущего доверенного лица</summary>
    Private CurUpolnomR1ID As Integer
    ''' <summary>ID текущего доверенного лица</summary>
    Private CurUpolnomR2ID As Integer
    ''' <summary>Последнее состояние поля PS_TYPE при редактировании ПС</summary>
    Private strTypePS_BeforEdit As String

    ''' <summary>Массив кодов основания закрытия договоров</summary>
    Private ArrayOsnClosePS As String()

    ''' <summary>
    ''' These two controls are declared apart from the block marked for the forms designer below,
    ''' but WithEvents gives them the same automatic event wiring as the rest.
    ''' </summary>
    Friend WithEvents TabNULL As TabPage
    Friend WithEvents GroupBox4 As GroupBox

    '--------------------------ПОКАЗАТЕЛИ-------------------------------------------------

    'Требуется для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Может изменяться в конструкторе форм Windows Forms.  
    'Не изменяйте с помощью редактора исходного кода.
    Friend WithEvents btnAddDogovor As System.Windows.Forms.Button
    Friend WithEvents btnEditDogovor As System.Windows.Forms.Button
    Friend WithEvents TabResidentRekvizit As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Unlike the other Tab-prefixed fields, which are TabPage pages, this one is the TabControl
    ''' type itself.
    ''' </summary>
    Friend WithEvents TabPS_Contract As System.Windows.Forms.TabControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbNameR As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbRegion As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbCity As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbPunkt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbStreet As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbHouse As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbKorpus As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbOffice As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The registration numbers (OGRN, INN, KPP) use plain TextBox controls, so unlike tbRegN1
    ''' nothing at the control level restricts the characters typed.
    ''' </summary>
    Friend WithEvents tbOGRN As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbINN As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbKPP As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite the cmb prefix, which cmbRezerv uses for a ComboBox, cmbExit and cmbSave are
    ''' Buttons.
    ''' </summary>
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents cmbSave As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbN_PS As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' Being a MaskedTextBox, tbRegN1 limits input to its mask, and whether its Text includes the
    ''' mask's literal characters depends on the TextMaskFormat setting; tbRegN2 below is a plain
    ''' TextBox with no such constraint.
    ''' </summary>
    Friend WithEvents tbRegN1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbRegN2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbRezerv As System.Windows.Forms.ComboBox
    Friend WithEvents TabIn_PartnerRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents tbCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbKod As System.Windows.Forms.TextBox
    Friend WithEvents TabContractRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents TabDopInformation As System.Windows.Forms.TabPage
    Friend WithEvents TabPodpisi As System.Windows.Forms.TabPage
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label

End Class

' Declares the state and control fields of a Windows Forms dialog whose class is split across
' several partial declarations, so every field here is shared with the other parts of the class.
' Nothing in this part runs; the fields only take on values through code in those other parts.
' Importing the System.Convert type lets its shared conversion members be called without
' qualification, and the other imports bring OleDb data access, ClosedXML spreadsheet and form
' namespaces into scope for the class.
Imports System.Data.OleDb
Imports BCCAS
Imports BCCAS.SqlTypes
Imports BCCAS.SVOD5.DbUtils
Imports System.Convert
Imports ClosedXML.Excel
Imports SpravUtils.Forms.Minimal.FrmS_Help_Real
Imports BCCAS.Messages
Imports SpravUtils.Forms.Complex
Imports SpravUtils.Forms
Imports SpravUtils.Forms.Minimal
Imports SpravUtils.Forms.Complex.AddUpolnomBID
Imports VK.C_Contract

Partial Public Class FrmPS_Contract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ReadOnly means this delegate can be set only in a constructor or field initializer of the
    ''' class, so the reference cannot be swapped after construction; if no constructor assigns it,
    ''' it stays Nothing and invoking it would throw.
    ''' </summary>
    Private ReadOnly _userOperation As Action
    ''' <summary>
    ''' Both identifiers start at 0, so 0 is what any reader sees until some code assigns a real
    ''' value.
    ''' </summary>
    Private _resident_id As Integer
    Private _ps_id As Integer

    ''' <summary>
    ''' Plain mutable integers that also default to 0; any member in any part of the partial class
    ''' may overwrite them, so an unset value and a stored 0 look the same.
    ''' </summary>
    Private CurUpolnomBID As Integer
    Private CurUpolnomR1ID As Integer
    Private CurUpolnomR2ID As Integer
    ''' <summary>
    ''' Defaults to Nothing rather than a string instance, so calling instance methods on it before
    ''' it is assigned would throw.
    ''' </summary>
    Private strTypePS_BeforEdit As String
    ''' <summary>
    ''' The array stays Nothing until some code creates it, so its Length cannot be read or its
    ''' items looped over before that.
    ''' </summary>
    Private ArrayOsnClosePS As String()

    'Требуется для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, and WithEvents lets
    ''' Handles clauses in any part of this partial class bind to its events; assigning a new
    ''' instance to one of these fields moves those handlers from the old control to the new one,
    ''' and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents TabResidentRekvizit As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Despite the Tab prefix it shares with the TabPage fields, this one is the TabControl that
    ''' hosts the pages, so page selection goes through it rather than through the TabPage fields.
    ''' </summary>
    Friend WithEvents TabPS_Contract As System.Windows.Forms.TabControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbNameR As System.Windows.Forms.TextBox
    Friend WithEvents tbSub As System.Windows.Forms.TextBox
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
    Friend WithEvents tbOGRN As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbDGR As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbINN As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbKPP As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The cmb prefix here marks Buttons, while cmbKodContract further down is a ComboBox, so the
    ''' prefix alone does not tell a control's type.
    ''' </summary>
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents cmbSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbN_PS As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tbRegN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbRegN2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tbRezerv As System.Windows.Forms.TextBox
    Friend WithEvents TabIn_PartnerRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents tbCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbKod As System.Windows.Forms.TextBox
    Friend WithEvents TabContractRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents TabRazreshenia As System.Windows.Forms.TabPage
    Friend WithEvents TabDopInformation As System.Windows.Forms.TabPage
    Friend WithEvents TabInfClosePs As System.Windows.Forms.TabPage
    Friend WithEvents TabPodpisi As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents tbDatePodpisiR1 As System.Windows.Forms.TextBox
    Friend WithEvents tbDOLUpolnomR2 As System.Windows.Forms.TextBox
    Friend WithEvents tbDatePodpisiR2 As System.Windows.Forms.TextBox
    Friend WithEvents tbNameValw As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents tbSUMK As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents tbD_END As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    ''' <summary>
    ''' The only ComboBox declared here, paired by name with the TextBox tbKodContract; renaming
    ''' either one breaks any Handles clause or reference to it in the other parts of the class.
    ''' </summary>
    Friend WithEvents cmbKodContract As System.Windows.Forms.ComboBox
    Friend WithEvents tbKodContract As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents tbN_RAZR As System.Windows.Forms.TextBox
    Friend WithEvents tbD_RAZR As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM_RAZR As System.Windows.Forms.TextBox
    Friend WithEvents tbDEND As System.Windows.Forms.TextBox
    Friend WithEvents tbR3_G7 As System.Windows.Forms.TextBox
    Friend WithEvents tbKVALK As System.Windows.Forms.TextBox
    Friend WithEvents tbD_PS_MOD As System.Windows.Forms.TextBox
    Friend WithEvents tbN_PS_MOD As System.Windows.Forms.TextBox
    Friend WithEvents tbN_PS_DR As System.Windows.Forms.TextBox
    Friend WithEvents tbN_PS_OLD As System.Windows.Forms.TextBox
    Friend WithEvents tbD_CLOSE As System.Windows.Forms.TextBox
    Friend WithEvents tbInPartner As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These two buttons use a btn prefix rather than cmb; as with every WithEvents field, renaming
    ''' one must be matched in any Handles clause that names it, or the compiler rejects that
    ''' clause.
    ''' </summary>
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button

End Class

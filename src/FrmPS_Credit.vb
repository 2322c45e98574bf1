' Declares the state of a credit form derived from Form. Its fields are three Integer IDs, two
' strings, a string array, Shared references to one grid and two buttons, and Friend WithEvents
' fields for tab pages, labels, check boxes, text boxes, buttons, grids, a group box and a combo
' box. Every field here starts at its type's default (0 or Nothing) and is usable only after some
' code assigns it. The Imports bring ADO.NET, SQL Server client and Crystal Reports namespaces
' into scope for the class.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared.ParameterField

Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form
    '---Array------------------------------------------------------------------
    '-------------------------------------------------------------------------
    'Добавление 23.08.2011
    'Справочные Datasets
    ''' <summary>
    ''' The three current IDs are independent Integer fields, each 0 until assigned. Setting one
    ''' never changes the others.
    ''' </summary>
    Dim CurUpolnomBID As Integer
    Dim CurUpolnomR1ID As Integer
    Dim CurUpolnomR2ID As Integer
    'Добавление 19.11.2010
    Dim strKVALK As String
    'Добавление 22.11.2010
    Dim strTypePS_BeforEdit As String
    'Добавление 08.08.2011
    ''' <summary>
    ''' Shared fields hold one value for the whole application, not one per form. If more than one
    ''' FrmPS_Credit is open, each assignment overwrites the last, so these point at whichever
    ''' instance set them most recently. They also keep that grid and those buttons referenced after
    ''' their form closes, until something reassigns them.
    ''' </summary>
    Public Shared FGridZadol As DataGrid
    ''' <summary>
    ''' psbtnEdit and psbtnDelete, like FGridZadol, are Public as well as Shared. Code outside this
    ''' class can therefore read or replace them through FrmPS_Credit.psbtnEdit without any form
    ''' instance.
    ''' </summary>
    Public Shared psbtnEdit As Button
    Public Shared psbtnDelete As Button
    'Справочные Datasets

    Dim ArrayOsnClosePS As String()

    ''' <summary>
    ''' A WithEvents field lets a method take the control's events through a Handles clause.
    ''' Assigning a different control to the field detaches those handlers from the old object and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents TabInOrganization As System.Windows.Forms.TabPage
    Friend WithEvents TabLabelInvestirovanie As System.Windows.Forms.TabPage
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TabZAIM As System.Windows.Forms.TabPage
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents chkF2_R65_MFK As System.Windows.Forms.CheckBox
    Friend WithEvents chkF2_R65_EBRR As System.Windows.Forms.CheckBox
    Friend WithEvents chkF2_R65_MB As System.Windows.Forms.CheckBox
    Friend WithEvents chkF2_R65_DMFO As System.Windows.Forms.CheckBox
    Friend WithEvents chkF2_R65_KRED As System.Windows.Forms.CheckBox
    Friend WithEvents chkF2_R66_INVEST As System.Windows.Forms.CheckBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox holds its value as a string. Code reading a sum or date from it must parse Text
    ''' itself, and an empty box gives an empty string rather than zero.
    ''' </summary>
    Friend WithEvents tbF2_R67_SUM As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents tbD_VOZV As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM_VOZV As System.Windows.Forms.TextBox
    Friend WithEvents tbD_PROC As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM_PROC As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd64 As System.Windows.Forms.Button
    Friend WithEvents btnEdit64 As System.Windows.Forms.Button
    Friend WithEvents btnDel64 As System.Windows.Forms.Button
    ''' <summary>
    ''' DataGrid is the older Windows Forms grid control. It shows the rows of whatever DataSource
    ''' and DataMember are bound to it.
    ''' </summary>
    Friend WithEvents gridGRAF_VOZVR As System.Windows.Forms.DataGrid
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents tbKODSTR As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents tbSUMPZaim As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents tbSUM_PROCZaim As System.Windows.Forms.TextBox
    Friend WithEvents tbNameSTRZaim As System.Windows.Forms.TextBox
    Friend WithEvents gridZAIM As System.Windows.Forms.DataGrid
    Friend WithEvents cmbInPartner As System.Windows.Forms.ComboBox
    Friend WithEvents tbF2_R64_USL As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents tbF2_R63_USL As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents chkF2_R3_G9 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' TabPS_Credit is a TabControl. A TabPage field declared above is shown only after it has been
    ''' added to some container, such as this control's TabPages collection.
    ''' </summary>
    Friend WithEvents TabPS_Credit As System.Windows.Forms.TabControl
    Friend WithEvents TabGrafPayment As System.Windows.Forms.TabPage
End Class

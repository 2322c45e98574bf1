' Declares the fields of a Windows Forms form: three integer identifiers and an Action value held
' per instance, shared grid objects, and the columns, buttons, tab pages, labels and text boxes of
' two grids and several tabs. All of the state is private or Friend fields with no methods here,
' so whatever fills or reads them works through these shared names. The imports bring in
' report-engine, SQL client and mail types, so their members can be used unqualified.
Imports BCCAS.BCCASReportUtils
Imports BCCAS.Data
Imports BCCAS.Data.UIManagement
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports System.Data.SqlClient
Imports System.Web.Mail.SmtpMail
Imports System.Web.Mail.MailMessage

Partial Public Class FrmDOGOVOR_Contract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as Action, so it holds a delegate reference and stays Nothing until something assigns
    ''' it.
    ''' </summary>
    Dim _userOperation As Action

    ''' <summary>
    ''' These three integers are per-instance fields and start at 0 until set.
    ''' </summary>
    Dim _resident_id As Integer
    Dim _dog_id As Integer
    Dim _dog_npp As Integer


    ''' <summary>
    ''' Shared, so every open instance of this form sees the same grid and style objects, and a
    ''' second instance replacing them changes what the first one refers to.
    ''' </summary>
    Public Shared FGridOPLATA As DataGrid
    Public Shared tsGridOPLATA As DataGridTableStyle
    ''' <summary>
    ''' Starts as Nothing rather than an empty string, so any comparison against it must allow for
    ''' that.
    ''' </summary>
    Private strVidDOG_BeforEdit As String
    ''' <summary>
    ''' Both counters are plain Integer fields that start at 0 for each new instance.
    ''' </summary>
    Private gridPS_DOG_NPP_Count As Integer
    Private gridPS_DOG_ID_Count As Integer


#Region "Грид платежей по договорам и по компаниям"
    ''' <summary>
    ''' WithEvents lets handlers declared with Handles on these columns attach automatically, and
    ''' assigning a new column object moves those handlers to it.
    ''' </summary>
    Friend WithEvents BANK_ID As GridViewTextBoxColumn
    Friend WithEvents OPL_RESIDENT_ID As GridViewTextBoxColumn
    Friend WithEvents OPL_DOG_ID As GridViewTextBoxColumn
    Friend WithEvents OPL_DOG_NPP As GridViewTextBoxColumn
    Friend WithEvents OPL_ID As GridViewTextBoxColumn
    Friend WithEvents D_REFER As GridViewTextBoxColumn
    Friend WithEvents DIRECTION As GridViewTextBoxColumn
    Friend WithEvents KODOP As GridViewTextBoxColumn
    Friend WithEvents TYPE_99010 As GridViewTextBoxColumn
    Friend WithEvents N_DOPSOGL As GridViewTextBoxColumn
    Friend WithEvents D_DOPSOGL As GridViewTextBoxColumn
    Friend WithEvents VALP As GridViewTextBoxColumn
    Friend WithEvents SUMP As GridViewTextBoxColumn
    Friend WithEvents VALK As GridViewTextBoxColumn
    Friend WithEvents SUMK As GridViewTextBoxColumn
    Friend WithEvents D_OZHID As GridViewTextBoxColumn
    ''' <summary>
    ''' The only image column in this grid; the rest hold text.
    ''' </summary>
    Friend WithEvents KOR As GridViewImageColumn
    Friend WithEvents N_KOR As GridViewTextBoxColumn
    Friend WithEvents OPL_KODS As GridViewTextBoxColumn
    Friend WithEvents KODS_IN_BANK As GridViewTextBoxColumn
    Friend WithEvents PR_PRED_DOC As GridViewTextBoxColumn
    Friend WithEvents KOD_VAL As GridViewTextBoxColumn
    Friend WithEvents PRIM As GridViewTextBoxColumn
    Friend WithEvents REGNB As GridViewTextBoxColumn
    Friend WithEvents DKOR As GridViewTextBoxColumn
    Friend WithEvents PRIZ_138 As GridViewTextBoxColumn

    ''' <summary>
    ''' The three buttons are WithEvents too, so click handlers bind by Handles clauses.
    ''' </summary>
    Friend WithEvents btnEditOplata As System.Windows.Forms.Button
    Friend WithEvents btnRemoveOplata As System.Windows.Forms.Button
    Friend WithEvents btnAddOplata As System.Windows.Forms.Button
#End Region

#Region "Грид партнеров из договоров"
    Friend WithEvents DOG_IN_PART_ID As GridViewTextBoxColumn
    Friend WithEvents PARTNER_ID As GridViewTextBoxColumn
    Friend WithEvents NAMEP As GridViewTextBoxColumn
    Friend WithEvents KODS As GridViewTextBoxColumn
    Friend WithEvents NAMES As GridViewTextBoxColumn
    Friend WithEvents INN As GridViewTextBoxColumn
    Friend WithEvents NAME_TYPE As GridViewTextBoxColumn
    Friend WithEvents PRIZ_AFFILIATED As GridViewTextBoxColumn
#End Region

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The TabPages declared below appear in this control only once they are added to its TabPages
    ''' collection.
    ''' </summary>
    Friend WithEvents TabPS_Contract As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabIn_PartnerRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabContractRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents TabDopInformation As System.Windows.Forms.TabPage
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents tbNameValw As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents tbSUMK As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents tbD_END As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents cmbKodContract As System.Windows.Forms.ComboBox
    Friend WithEvents tbR3_G7 As System.Windows.Forms.TextBox

End Class

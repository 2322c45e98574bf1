' Declares the control fields and private working state of a Windows Forms contract form, as one
' part of a partial class. The Friend WithEvents fields hold grids, grid columns, tab pages,
' buttons, check boxes and a context menu. Because they are WithEvents, handler methods can bind
' to their events through Handles clauses, and reassigning a field moves those bindings to the new
' object. The private fields after the region carry identifiers and text between handlers, and
' each starts at its type default until assigned.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "TabControl"
    Friend WithEvents cmb7_2 As ComboBox
    Friend WithEvents btnFillResidentDetails As Button
    ''' <summary>
    ''' The Oplata, PD and PD_Dop grids each have their own edit and remove buttons, but only Oplata
    ''' and PD have an add button here.
    ''' </summary>
    Friend WithEvents gridOplata As BCCAS.Data.GridView
    Friend WithEvents btnEditOplata As Button
    Friend WithEvents btnRemoveOplata As Button
    Friend WithEvents btnAddOplata As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents gridPD As BCCAS.Data.GridView
    Friend WithEvents tabRIII_II As TabPage
    Friend WithEvents btnEditPD As Button
    Friend WithEvents btnRemovePD As Button
    Friend WithEvents btnAddPD As Button
    Friend WithEvents btnEditPD_Dop As Button
    Friend WithEvents btnRemovePD_Dop As Button
    Friend WithEvents gridPD_Dop As BCCAS.Data.GridView
    Friend WithEvents gridVIOLATIONS_IV_I As BCCAS.Data.GridView
    Friend WithEvents gridVIOLATIONS_IV_II As BCCAS.Data.GridView
    ''' <summary>
    ''' The I_ columns and the II_ columns that follow run in parallel: the II_ set has twelve
    ''' columns to the I_ set's eleven, adding II_SUM_VOZV, and uses the IV_II_ prefix for its REGNB
    ''' and DKOR columns.
    ''' </summary>
    Friend WithEvents I_DATE_VIOLATION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents I_KOD_VAL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents I_SUM_OZHID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents I_SUM_IN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents I_SUM_ISPOLNEN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents I_SUM_VIOLATION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents I_DATE_CRT_VIOLATION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents I_REGNB As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents I_DKOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents I_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents I_SORT_ORDER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents II_DATE_VIOLATION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents II_KOD_VAL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents II_SUM_OZHID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents II_SUM_IN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents II_SUM_VOZV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents II_SUM_ISPOLNEN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents II_SUM_VIOLATION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents II_DATE_CRT_VIOLATION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents IV_II_REGNB As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents IV_II_DKOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents II_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents II_SORT_ORDER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents tabRI_7 As TabPage
    Friend WithEvents chk7_1 As CheckBox
    Friend WithEvents chkPRIZ_NOT_USE As CheckBox
    Friend WithEvents PEREVOD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents REGNB As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_OFORM_PEREVOD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents O_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UNI_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MIGRATE_SURROGAT As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' A ContextMenuStrip appears only when it is assigned to a control's ContextMenuStrip property
    ''' or shown explicitly.
    ''' </summary>
    Friend WithEvents mnuQuestionOplataPD As ContextMenuStrip
    Friend WithEvents mnuCurrentBank As ToolStripMenuItem
    Friend WithEvents KODS_9 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM_9 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PEREOF_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MOD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS_MOD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PS_MOD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED_PEREOF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_DOC_PEREOF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_SIGN_PEREOF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_PEREOF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_D_SIGN_EQ_D_BEGIN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_END_PREV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_MOD_EGRUL As BCCAS.Data.GridViewTextBoxColumn
#End Region

    ''' <summary>
    ''' Because it is ReadOnly, this delegate can be set only in its declaration or a constructor,
    ''' so it stays fixed for the form's lifetime. Invoking it while it is Nothing throws a
    ''' NullReferenceException.
    ''' </summary>
    Private ReadOnly _userOperation As Action
    ''' <summary>
    ''' Integer fields start at 0, so an unassigned id cannot be told apart from an assigned zero.
    ''' </summary>
    Private _resident_id As Integer
    Private _ps_id As Integer
    ''' <summary>
    ''' Starts as Nothing, so calling its members before it is assigned throws.
    ''' </summary>
    Private sResidentType As String

    Private _dog_id As Integer                             ' Для хранения текущего IDа договора
    Private _dog_npp As Integer                            ' Для хранения текущего порядкового номера договора

    ''' <summary>
    ''' These private strings start as Nothing and hold text separately from any control.
    ''' </summary>
    Private scmbUPOLNOMBText As String
    Private scmbUPOLNOMR1Text As String
    Private scmbUPOLNOMR2Text As String

End Class

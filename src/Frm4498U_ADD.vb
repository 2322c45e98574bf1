' Declares the fields of a Windows Forms dialog, but no behaviour. The fields are two Integer
' counters, a BCCAS.Data.GridView reference with a current-row slot, and three groups of grid text
' columns named by the prefixes UK_, MOD_ and VO_. The remaining controls are two buttons, two
' tooltips, a group box, labels, and a tab control with two pages holding text boxes. Because the
' columns and controls are WithEvents fields, methods anywhere in the class can reach them and
' handle their events with Handles clauses.
Imports System.Data.OleDb

Partial Public Class Frm4498U_ADD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both Integer fields start at 0 until some code assigns them, so a reader sees 0 before any
    ''' assignment.
    ''' </summary>
    Dim intCountTypes_Violations As Integer
    Dim iDecade As Integer
    ''' <summary>
    ''' The grid and row references start as Nothing, so any use before assignment raises
    ''' NullReferenceException.
    ''' </summary>
    Dim GridVIOL As BCCAS.Data.GridView
    Dim Row As DataGridViewRow
    ''' <summary>
    ''' The first column group, nine UK_ columns, all of type BCCAS.Data.GridViewTextBoxColumn;
    ''' WithEvents only matters if a Handles clause names one of them.
    ''' </summary>
    Friend WithEvents UK_PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UK_N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UK_D_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UK_N_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UK_D_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UK_KVALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UK_SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UK_D_END As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UK_D_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' The second group holds thirteen MOD_ columns; like the others, each is a separate field and
    ''' is not tied to a grid until code adds it to one.
    ''' </summary>
    Friend WithEvents MOD_PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MOD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MOD_N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MOD_D_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MOD_KVALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MOD_SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MOD_N_PS_MOD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MOD_D_PS_MOD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MOD_D_SIGN_PEREOF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MOD_N_DOC_PEREOF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MOD_D_PRED_PEREOF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MOD_PRIZ_PEREOF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MOD_D_END_PREV As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' The third and largest group holds fifteen VO_ columns, again all text columns.
    ''' </summary>
    Friend WithEvents VO_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_SPR_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_D_PRED As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_N_UVED As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_D_SPR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_DIRECTION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_KODOP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_VALP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_SUMP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_VALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_D_PRED_BANK As BCCAS.Data.GridViewTextBoxColumn

    'Требуется конструктором форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The two buttons are WithEvents so that Click handlers can be bound to them with Handles.
    ''' </summary>
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    ''' <summary>
    ''' A single ToolTip component can show text for many controls, so these two tooltips are not
    ''' limited to one control each.
    ''' </summary>
    Friend WithEvents ToolTipKODOP As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TTKodUsl As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The tab control has two declared pages, tabBANK and tabResident; the text boxes and labels
    ''' below them are placed on these pages.
    ''' </summary>
    Friend WithEvents tab4498U_D As System.Windows.Forms.TabControl
    Friend WithEvents tabBANK As System.Windows.Forms.TabPage
    Friend WithEvents tbOKATO As System.Windows.Forms.TextBox
    Friend WithEvents tbBankBIK As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbBankName As System.Windows.Forms.TextBox
    Friend WithEvents tbNAMEB_S As System.Windows.Forms.TextBox
    Friend WithEvents tbBankRegNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbNAMER_S As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbINN As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tabResident As System.Windows.Forms.TabPage
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtADRESS is declared as a Label rather than a TextBox, so whatever it shows cannot be
    ''' edited by the user.
    ''' </summary>
    Friend WithEvents txtADRESS As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label

End Class

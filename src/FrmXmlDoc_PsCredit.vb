' Declares, in the designer-maintained part of a partial form class, the grid columns and the date
' and combo filter controls that the form works with, plus two read-only values. Declaring the
' controls WithEvents lets event handlers be bound to them with Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmXmlDoc_PsCredit
    Inherits System.Windows.Forms.Form

    'Требуется для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Column fields fall into numbered groups (D1xx, D2xx, D3xx, D4xx), several of which are
    ''' followed by a REGN0, DATE and XML_VBK_*_ID triple, so keep that order when adding columns.
    ''' </summary>
    Friend WithEvents D139 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D140 As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' This field sits between D140 and D142, where D141 would otherwise be in the numbering.
    ''' </summary>
    Friend WithEvents XML_VBK_ZAIM_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D142 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D143 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D144 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D145 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D401 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D402 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D403 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D404 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D405 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D406 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D407 As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' The same REGN0, DATE and ID pattern recurs for OPLATA and SPR_CONFIRM, so a change to one
    ''' triple may be needed in the others.
    ''' </summary>
    Friend WithEvents RIV_REGN0 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RIV_DATE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents XML_VBK_RIV_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents XML_VBK_PS_MOD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D123 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D124 As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' D125 and TIP use the standard DataGridViewTextBoxColumn while their neighbours use the BCCAS
    ''' type, so members of the BCCAS type are not available on these two columns.
    ''' </summary>
    Friend WithEvents D125 As DataGridViewTextBoxColumn
    Friend WithEvents D126 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TIP As DataGridViewTextBoxColumn
    Friend WithEvents D201 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D202 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D203 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D204 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D205 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D206 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D207 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D208 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D209 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D210 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D211 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D298 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPLATA_REGN0 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPLATA_DATE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents XML_VBK_OPLATA_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D301 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D302 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D303 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D304 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D305 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D306 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D307 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D308 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D309 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D398 As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' These two columns are standard columns, while the matching XML_VBK_SPR_CONFIRM_ID column
    ''' uses the BCCAS type.
    ''' </summary>
    Friend WithEvents SPR_CONFIRM_REGN0 As DataGridViewTextBoxColumn
    Friend WithEvents SPR_CONFIRM_DATE As DataGridViewTextBoxColumn
    Friend WithEvents XML_VBK_SPR_CONFIRM_ID As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' The filters come in two numbered sets, each a masked date box, a combo box and a label,
    ''' declared with set 2 before set 1.
    ''' </summary>
    Friend WithEvents tbKBDate2 As MaskedTextBox
    Friend WithEvents tbKBDate1 As MaskedTextBox
    Friend WithEvents cbKBPr2 As ComboBox
    Friend WithEvents txtPS7_KB2 As Label
    Friend WithEvents cbKBPr1 As ComboBox
    Friend WithEvents txtPS7_KB1 As Label

    ' идентификатор задания
    Public ReadOnly XML_VBK_ID As Integer
    ''' <summary>
    ''' Being ReadOnly, it can only be set in its declaration or a constructor, so it stays False
    ''' unless a constructor assigns it.
    ''' </summary>
    Private ReadOnly IsAccepted As Boolean

End Class

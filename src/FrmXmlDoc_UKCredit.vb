Imports BCCAS.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmXmlDoc_UKCredit
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents XML_VBK_PS_THIRD_PARTY_ID As GridViewTextBoxColumn
    Friend WithEvents XML_VBK_PS_THIRD_PARTY_NAME As GridViewTextBoxColumn
    Friend WithEvents XML_VBK_PS_THIRD_PARTY_INN As GridViewTextBoxColumn
    Friend WithEvents XML_VBK_PS_THIRD_PARTY_KODS As GridViewTextBoxColumn
    Friend WithEvents D301 As GridViewTextBoxColumn
    Friend WithEvents D302 As GridViewTextBoxColumn
    Friend WithEvents D303 As GridViewTextBoxColumn
    Friend WithEvents D304 As GridViewTextBoxColumn
    Friend WithEvents F304 As GridViewTextBoxColumn
    Friend WithEvents D305 As GridViewTextBoxColumn
    Friend WithEvents D306 As GridViewTextBoxColumn
    Friend WithEvents D307 As GridViewTextBoxColumn
    Friend WithEvents D308 As GridViewTextBoxColumn
    Friend WithEvents D309 As GridViewTextBoxColumn
    Friend WithEvents D398 As GridViewTextBoxColumn
    ''' <summary>
    ''' These two columns are plain DataGridViewTextBoxColumn, while the ID column that follows is
    ''' GridViewTextBoxColumn.
    ''' </summary>
    Friend WithEvents SPR_CONFIRM_REGN0 As DataGridViewTextBoxColumn
    Friend WithEvents SPR_CONFIRM_DATE As DataGridViewTextBoxColumn
    Friend WithEvents XML_VBK_SPR_CONFIRM_ID As GridViewTextBoxColumn

    ''' <summary>
    ''' ReadOnly means this can be assigned only in a field initializer or in a constructor of this
    ''' class. The form keeps one value for its whole lifetime, and it stays 0 if no constructor
    ''' sets it.
    ''' </summary>
    Public ReadOnly XML_VBK_ID As Integer
    ''' <summary>
    ''' Because the field is ReadOnly, it keeps the value fixed at construction. An accept action
    ''' performed while the form is open cannot update it, so anything that must reflect a later
    ''' acceptance has to use other state.
    ''' </summary>
    Private ReadOnly IsAccepted As Boolean
    ''' <summary>
    ''' This is public and writable, and it is False until something assigns it. Callers reading it
    ''' before any check has run always get False.
    ''' </summary>
    Public IsCorrect As Boolean
    ''' <summary>
    ''' Keyed by section index, this holds the tab last open in each section so that switching back
    ''' restores it. With an Integer key, Add throws on a duplicate key, while the indexer overwrites
    ''' the existing entry. TabPage references stored here stay alive even when a page is not in a
    ''' TabControl's TabPages collection.
    ''' </summary>
    Private currentTabs As New Dictionary(Of Integer, TabPage)

End Class

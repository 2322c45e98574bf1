' Declares fields for a Windows Forms form that implements MDI.IMDI: seven BCCAS grid text columns
' and a private DataTable.
Imports BCCAS.Base
Imports BCCAS.BaseForm
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMDI_OPLATA
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI

    'Требуется конструктором форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this partial class attach to the columns' events with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents IN_PART_BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SCHET_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_CASH As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_CASH_SCHET_KASSA As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents CASH_PRIZ_OUT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_CASH_IMPORT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents THIRD_PARTY_ID As BCCAS.Data.GridViewTextBoxColumn

    ''' <summary>
    ''' Starts as Nothing until code assigns a table.
    ''' </summary>
    Private TOTAL As DataTable
End Class

' Declares the controls of a Windows Forms form whose layout is built by the designer: grid
' text-box columns, two masked text boxes, two combo boxes, two labels and a designer component
' container. Most columns use the BCCAS.Data.GridViewTextBoxColumn type, but a few use the
' standard DataGridViewTextBoxColumn. Every control field is declared WithEvents, so Handles
' clauses elsewhere in the partial class can bind to it. Two read-only fields, an integer
' identifier and an acceptance flag, can only be set while an instance is being constructed and
' stay fixed for the form's lifetime.
Imports ELSANOR.ETDO.Utils.XmlDocXML

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmXmlDoc_PsContract
    Inherits System.Windows.Forms.Form

    'Требуется программой Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these column fields are WithEvents, assigning a new object to one of them moves any
    ''' Handles-bound event subscriptions to the new instance.
    ''' </summary>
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
    Friend WithEvents D212 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D298 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPLATA_REGN0 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPLATA_DATE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPLATA_FIXPL As BCCAS.Data.GridViewTextBoxColumn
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
    Friend WithEvents D310 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D311 As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' Unlike its neighbours, this column is typed as the standard DataGridViewTextBoxColumn, so
    ''' BCCAS-specific members are not available through this field.
    ''' </summary>
    Friend WithEvents D312 As DataGridViewTextBoxColumn
    Friend WithEvents D398 As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' These two date and register columns also use the standard column type, while the identifier
    ''' column after them uses the BCCAS type.
    ''' </summary>
    Friend WithEvents SPR_CONFIRM1_REGN0 As DataGridViewTextBoxColumn
    Friend WithEvents SPR_CONFIRM1_DATE As DataGridViewTextBoxColumn
    Friend WithEvents XML_VBK_SPR_CONFIRM1_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_RAZDEL_VBK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D341 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D342 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D343 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D344 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D345 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D346 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D347 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D348 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D349 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D350 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D351 As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' D352 repeats the pattern of D312, using the standard column type inside a run of BCCAS
    ''' columns.
    ''' </summary>
    Friend WithEvents D352 As DataGridViewTextBoxColumn
    Friend WithEvents D397 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_CONFIRM2_REGN0 As DataGridViewTextBoxColumn
    Friend WithEvents SPR_CONFIRM2_DATE As DataGridViewTextBoxColumn
    Friend WithEvents XML_VBK_SPR_CONFIRM2_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents XML_VBK_PS_MOD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D115 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D116 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D117 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D118 As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' The masked date boxes, combo boxes and labels come in pairs, with suffix 1 or 2 in each
    ''' name.
    ''' </summary>
    Friend WithEvents tbKBDate2 As MaskedTextBox
    Friend WithEvents tbKBDate1 As MaskedTextBox
    Friend WithEvents cbKBPr2 As ComboBox
    Friend WithEvents txtPS7_KB2 As Label
    Friend WithEvents cbKBPr1 As ComboBox
    Friend WithEvents txtPS7_KB1 As Label
    Friend WithEvents TIP As BCCAS.Data.GridViewTextBoxColumn

    ''' <summary>
    ''' As a ReadOnly field it can be assigned only in a constructor or initializer of this class;
    ''' if none assigns it, it stays 0.
    ''' </summary>
    Private ReadOnly XML_VBK_ID As Integer
    ''' <summary>
    ''' Likewise fixed after construction, and False unless a constructor sets it.
    ''' </summary>
    Private ReadOnly IsAccepted As Boolean


End Class

' Declares the controls and two working fields of a Windows Forms form that shows a record in a
' tab control. One tab holds text boxes and combo boxes for details, a resident and a referenced
' document, and another tab holds a grid of files with add, edit and delete buttons, a path box
' and an open-file dialog. Every control is a Friend WithEvents field, so methods in other parts
' of this partial class can handle its events through Handles clauses. The two plain fields keep
' state that those methods share.
Imports BCCAS.ToolsWinForm
Imports System.ComponentModel
Imports BCCAS.Data
Imports BCCAS.ToolsFilesSystem
Partial Public Class FrmLOG_IN_OUTD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one detaches the
    ''' Handles-bound handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents btnMonth_D_KONTR As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_DEF_VIOLATION As System.Windows.Forms.Button
    Friend WithEvents rbtnNoInDB As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnInDB As System.Windows.Forms.RadioButton
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFIOUpolnomB As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbNAME_DOC As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbFORMAT_DOC As System.Windows.Forms.ComboBox
    Friend WithEvents gbGrafic_Files As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddGF As System.Windows.Forms.Button
    Friend WithEvents btnEditGF As System.Windows.Forms.Button
    Friend WithEvents btnDeleteGF As System.Windows.Forms.Button
    Friend WithEvents gbPathToFile As System.Windows.Forms.GroupBox
    Friend WithEvents tbPathToFile As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Private and not WithEvents, so no events from this row are handled; it stays Nothing until
    ''' code in another part of the class assigns it, so any reader must allow for Nothing.
    ''' </summary>
    Dim CurrentRow As DataGridViewRow
    ''' <summary>
    ''' Holds a reference to a FrmLOG_IN_OUT instance and is Nothing until assigned, so code that
    ''' calls through it depends on that assignment happening first.
    ''' </summary>
    Dim fFrmLOG_IN_OUT As FrmLOG_IN_OUT

    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Uses the BCCAS.Data grid type, and the column fields below are declared to match it.
    ''' </summary>
    Friend WithEvents GridGraficFiles As BCCAS.Data.GridView
    Friend WithEvents PR_CLOSE As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_LOAD As BCCAS.Data.GridViewImageColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FILES_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAME_DOC As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' Unlike its neighbours, this column is the standard DataGridViewTextBoxColumn rather than a
    ''' BCCAS.Data column type, so anything specific to that library's columns does not apply to it.
    ''' </summary>
    Friend WithEvents REFERS_DOCUMENT_NAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TYPE_SAVE_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAME_PATH_URL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents U_ISB_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TYPE_SAVE As BCCAS.Data.GridViewTextBoxColumn

    ''' <summary>
    ''' Private and not WithEvents, so it is reached only inside this class and raises no handled
    ''' events.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents ToolTipKODOP As System.Windows.Forms.ToolTip
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tabLOG_IN_OUT_D As System.Windows.Forms.TabControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tabGRAFIC_FILES As System.Windows.Forms.TabPage
    Friend WithEvents tabINFO As System.Windows.Forms.TabPage
    Friend WithEvents cmbDIRECTION_LOG As System.Windows.Forms.ComboBox
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents tbINFO As System.Windows.Forms.GroupBox
    Friend WithEvents tbNUMBER_LOG As System.Windows.Forms.TextBox
    Friend WithEvents grbRekv As System.Windows.Forms.GroupBox
    Friend WithEvents grbResident As System.Windows.Forms.GroupBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TTBtn As System.Windows.Forms.ToolTip
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' Uses the older DataGrid control rather than DataGridView, so its binding and column model
    ''' differ from the file grid's.
    ''' </summary>
    Friend WithEvents GridDoc As System.Windows.Forms.DataGrid
    Friend WithEvents cmbDocument As System.Windows.Forms.ComboBox
    Friend WithEvents gbDocForReference As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tbDATE_LOG As System.Windows.Forms.TextBox
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents tbNUMBER_DOC As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents tbDATE_DOC As System.Windows.Forms.TextBox
End Class

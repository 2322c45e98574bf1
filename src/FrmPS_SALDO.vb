' A Windows Forms window holding two datasets, print and close buttons, a checked list of
' residents with select-all and unselect-all buttons, three tab pages and four check boxes.
Imports System.Drawing.Printing

Partial Public Class FrmPS_SALDO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created with the form, so it starts as an empty DataSet rather than Nothing.
    ''' </summary>
    Dim DS_Residents As New DataSet
    Dim DS_Groups As New DataSet

    ''' <summary>
    ''' This container may stay Nothing, which Dispose checks for.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events; reassigning a field moves
    ''' those handlers to the new control.
    ''' </summary>
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3_1 As System.Windows.Forms.Label
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents chkListResidents As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnSelectAllSPR As System.Windows.Forms.Button
    Friend WithEvents btnUnSelectAllSPR As System.Windows.Forms.Button
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents TabResidents As System.Windows.Forms.TabPage
    Friend WithEvents TabPS As System.Windows.Forms.TabPage
    Friend WithEvents TabList As System.Windows.Forms.TabControl
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkVID_KONTR_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVID_KONTR_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVID_KONTR_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVID_KONTR_4 As System.Windows.Forms.CheckBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only on an explicit Dispose (disposing True), not during
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs even when components is Nothing, so the form's own resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub
End Class

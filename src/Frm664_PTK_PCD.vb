' Holds the fields and designer-declared controls of a Windows Forms form, with a constructor that
' runs InitializeComponent and a Dispose override that releases the designer's component container
' before the base form cleans up.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System.Web
Imports System.ComponentModel
Imports System.Data
Imports ClosedXML.Excel
Imports System.Math
Imports BCCAS_Module

Partial Public Class Frm664_PTK_PCD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These DataSets are created along with the form, so they are never Nothing, but they start
    ''' with no tables.
    ''' </summary>
    Dim DS_FIO_BOSS As New DataSet
    Dim DS_FIO_ISPOLNITEL As New DataSet
    Dim DS_FIO_ACC As New DataSet

    ''' <summary>
    ''' These strings stay Nothing until some code assigns them.
    ''' </summary>
    Dim sMonth As String
    Dim sYear As String

    ''' <summary>
    ''' Starts at 0 and is public, so code outside the form can read or set it.
    ''' </summary>
    Public lngBANKSCount As Long
    ''' <summary>
    ''' The table style is created with the form, and its column counter starts at 0.
    ''' </summary>
    Dim ts As New DataGridTableStyle
    Dim tsColumnsCount As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are only released when called with disposing True, and only if the container
        ' exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed on every call, whatever the disposing flag is.
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses follow whichever control is assigned to each
    ''' field.
    ''' </summary>
    Friend WithEvents grdBANKS As System.Windows.Forms.DataGrid
    Friend WithEvents grMon As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnREGNB As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnBIK As System.Windows.Forms.RadioButton
    Friend WithEvents tbBIK_REGNB As System.Windows.Forms.TextBox
    Friend WithEvents rbtnOther As System.Windows.Forms.RadioButton
    Friend WithEvents btnMonth_DATA As System.Windows.Forms.Button
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnDec As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnMon As System.Windows.Forms.RadioButton
    Friend WithEvents grDec As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDec As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOL_ACC As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbFIO_ACC As System.Windows.Forms.ComboBox
    Friend WithEvents btnFillRest As System.Windows.Forms.Button
    Friend WithEvents rbtnPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents grbPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnMonth_D_PO As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnMonth_D_C As System.Windows.Forms.Button
    Friend WithEvents tbD_END As System.Windows.Forms.TextBox
    Friend WithEvents btnPeriodSelect As System.Windows.Forms.Button
    Friend WithEvents btnCurBank As System.Windows.Forms.Button

End Class

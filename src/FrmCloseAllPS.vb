' Declares the partial form class FrmCloseAllPS along with its controls and the fields it keeps
' between events. The constructor runs InitializeComponent first, so every control exists before
' any other code touches it. The form also holds datasets for groups, residents and two sets of
' authorised people, and a group of Old_ fields that store earlier filter values as plain form
' state.
Imports BCCAS.AccessDB
Imports BCCAS.NumText
Imports BCCAS.BD
Imports BCCAS.ХранПроц
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports ClosedXML.Excel
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCloseAllPS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls must be built here before any event handler runs, because the WithEvents fields
    ''' stay Nothing until InitializeComponent assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the components throws, so
        ' the form's own handle is always released.
        Try
            ' Components are disposed only when disposing is True, which is the explicit Dispose
            ' path; components can also be Nothing if no component needed a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls with Handles clauses, and
    ''' reassigning a field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents tbDatePodpisiR1 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFIOUpolnomB As System.Windows.Forms.ComboBox
    Friend WithEvents tbDatePodpisiB As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents chkUseDOC_PRED As System.Windows.Forms.CheckBox
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbN_PS_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbN_PS_C As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkNoDoc As System.Windows.Forms.CheckBox
    Friend WithEvents chk90days As System.Windows.Forms.CheckBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSaldo As System.Windows.Forms.CheckBox
    Friend WithEvents rbtnNotNull As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnOtr As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPol As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNull As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' These are grid columns of type BCCAS.Data.GridViewTextBoxColumn, not plain TextBox controls.
    ''' </summary>
    Friend WithEvents RESIDENT_ID As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PS As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_KONTR As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_KONTR As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVALK As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUM_SALDO_ZADOL As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_138 As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents INN As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_END As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents chkPdf As CheckBox
    Friend WithEvents chkDoc As CheckBox
    Friend WithEvents tbDOLUpolnomB As TextBox
    Friend WithEvents tbDOLUpolnomR1 As TextBox

    ''' <summary>
    ''' Both datasets are created with the form, so they are never Nothing, though they may hold no
    ''' tables until filled.
    ''' </summary>
    Dim DS_Groups As New DataSet
    Dim DS_Residents As New DataSet
    ''' <summary>
    ''' Stays Nothing until it is assigned, so code that reads it first must check for that.
    ''' </summary>
    Dim ArrayOsnClosePS() As String
    ''' <summary>
    ''' Starts as Nothing, while remPathProtokol starts as an empty string, so a Nothing check and
    ''' an empty-string check give different results for the two.
    ''' </summary>
    Dim PathToXMLFile As String
    Dim remPathProtokol As String = ""
    Dim DS_UpolnomBID As New System.Data.DataSet
    Dim DS_UpolnomRID As New System.Data.DataSet
    ''' <summary>
    ''' All Old_ string fields start empty, and Old_Saldo starts at -1 as an Integer, so comparisons
    ''' against it are numeric, not text.
    ''' </summary>
    Dim Old_GROUP_ID As String = ""
    Dim Old_RESIDENT_ID As String = ""
    Dim Old_N_PS_C As String = ""
    Dim Old_N_PS_PO As String = ""
    Dim Old_90days As String = ""
    Dim Old_NoDoc As String = ""
    Dim Old_Saldo As Integer = -1
End Class

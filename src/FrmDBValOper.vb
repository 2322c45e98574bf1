' A Windows Forms dialog that holds a set of selection values: resident, account, date range,
' direction, operation codes and a qualification range, along with the controls used to choose
' them. The chosen values live in shared string fields, so they outlast any one form instance and
' can be read through the class name. Each instance builds its controls in the constructor and
' releases its component container on disposal.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports ELSANOR.cFileWork
Imports Microsoft.VisualBasic
Imports ClosedXML.Excel


Partial Public Class FrmDBValOper
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shared fields belong to the class, not to an instance, so every form instance sees the same
    ''' values and they remain after the form closes; each starts as an empty string.
    ''' </summary>
    Public Shared memFileName As String = ""
    Public Shared memRESIDENT_ID As String = ""
    Public Shared memN_PS As String = ""
    Public Shared memN_SCHET As String = ""
    Public Shared memNSET As String = ""    ''перечень счетов
    Public Shared memD_BEG As String = "" 'c 
    Public Shared memD_END As String = "" 'по
    Public Shared memDIRECTION As String = "" 'напр
    Public Shared memKODOP As String = ""    ''перечень КОДОП
    Public Shared memKVALP As String = ""    'квалиф с
    Public Shared memKVALK As String = "" 'квалиф по
    ''' <summary>
    ''' Each form instance gets its own empty DataSet when it is created, unlike the shared fields
    ''' above.
    ''' </summary>
    Private DS_Residents As New DataSet
    Private DS_PS As New DataSet


    ''' <summary>
    ''' Stays False until code sets it.
    ''' </summary>
    Private ExcelAvailable As Boolean


    Friend WithEvents btnMonth_DREF_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DREF_C As System.Windows.Forms.Button

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' InitializeComponent has to run first, because it creates the WithEvents controls that any
    ''' later code touches.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Components are released only on an explicit Dispose (disposing True), not when called from
    ''' finalization. The container can be Nothing, hence the check. The base call always runs.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub


    ''' <summary>
    ''' Because these fields are declared WithEvents, Handles clauses attach to whatever control is
    ''' currently assigned to each field.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbKVALK As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbKVALP As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDREF_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDREF_C As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents lbPS As System.Windows.Forms.Label
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents lbSchetOrPS As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbNaprav As System.Windows.Forms.ComboBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents tbNameVK As System.Windows.Forms.TextBox
    Friend WithEvents tbNameV As System.Windows.Forms.TextBox
    Friend WithEvents cmbAccounts As System.Windows.Forms.ComboBox
    Friend WithEvents ChkListKODOP As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnUnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox

End Class

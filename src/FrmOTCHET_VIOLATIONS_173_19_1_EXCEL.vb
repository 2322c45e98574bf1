' Holds the state of a Windows form: three data sets, combo boxes for residents, groups, PS
' entries, months and years, filter check boxes, and buttons to find, clear, exit and open in
' Excel. The constructor builds the controls, and Dispose releases the component container before
' handing off to the base form.
Imports BCCAS.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ClosedXML
Imports ClosedXML.Excel
Imports System.Windows.Forms

Partial Public Class FrmOTCHET_VIOLATIONS_173_19_1_EXCEL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each data set is created empty when the form is constructed and lasts as long as the form.
    ''' </summary>
    Dim DS_Residents As New DataSet
    Dim DS_Groups As New DataSet
    Dim DS_PS As New DataSet

    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents lbPS As System.Windows.Forms.Label
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents cmbMonth_С As System.Windows.Forms.ComboBox
    Friend WithEvents cmbYear_С As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chk173_1_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk173_1_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMinusSaldo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbMonth_PO As System.Windows.Forms.ComboBox
    Friend WithEvents cmbYear_PO As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkVNotDef As System.Windows.Forms.CheckBox
    Friend WithEvents chkVNotSend As System.Windows.Forms.CheckBox
    Friend WithEvents chkVSend As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A bound of 0 gives a one-element array whose single slot starts as Nothing.
    ''' </summary>
    Dim aNameColumnsExcel(0) As String

    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnOpenInExcel As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button

    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent assigns them, so this
    ''' call must come before any control is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' When disposing is False, the component container is left alone; the base Dispose runs in
    ''' both cases.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

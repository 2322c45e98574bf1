Imports BCCAS.BD
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPereofAllPS
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tbD_MOD_EGRUL As TextBox
    Friend WithEvents lbModEGRUL As Label

    ''' <summary>
    ''' These initializers run before the constructor body, so the DataSets already exist when
    ''' InitializeComponent and any later setup code run. Each form instance gets its own DataSets.
    ''' </summary>
    Dim DS_Groups As New DataSet
    Dim DS_Residents As New DataSet
    Dim DS_UpolnomBID As New DataSet
    Dim DS_UpolnomRID As New DataSet

    Dim remD_PS_MOD As String = ""
    Dim remPEREOF_OSN As String = ""
    Dim remPathProtokol As String = ""

    ''' <summary>
    ''' Stays Nothing until a radio button is assigned, so any read must handle the case where
    ''' nothing is selected yet.
    ''' </summary>
    Dim currentRbPereofOsn As RadioButton = Nothing

    ''' <summary>
    ''' Any code that touches the controls has to come after the InitializeComponent call, or it
    ''' will find them still Nothing.
    ''' </summary>
    Public Sub New()
        ' Этот вызов является обязательным для конструктора.
        InitializeComponent()
        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call and only if it was
            ' created. A finalizer-driven call (disposing = False) leaves managed objects alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

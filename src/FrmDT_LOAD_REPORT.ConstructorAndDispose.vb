' Frees the form's designer-created components before the base form's own cleanup, and gives each
' form instance three empty DataSets.
Imports BCCAS.Data
Imports BCCAS.Data.GridView
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDT_LOAD_REPORT
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are disposed only on an explicit Dispose call, not from
            ' finalization, and only when the designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so base cleanup happens even if component disposal throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Private DS_Groups As New DataSet
    Private DS_Residents As New DataSet
    Private DS_PS As New DataSet

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the form's controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

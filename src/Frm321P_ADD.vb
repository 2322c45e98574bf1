' Partial form class holding datasets, a shared text box field and designer-declared controls; the
' constructor builds the controls through InitializeComponent, and Dispose frees the component
' container before the base form cleans up.
Imports BCCAS.CLS321P
Imports System.Data.SqlClient
Imports BCCAS.Constants
Partial Public Class Frm321P_ADD
    Inherits System.Windows.Forms.Form

    Dim DS_Residents, DS_InPart, DS_InPartBank As New DataSet 'Табл для  запонения комбоих
    Dim DS_GRID_OPLATA As New DataSet

    Public PRAdd As Boolean
    Dim GridCount As Integer = 0
    ''' <summary>
    ''' Shared, so every instance of this form reads and writes the same text box reference.
    ''' </summary>
    Public Shared DOP_V As TextBox

    Public CurrentGrid As String = ""

    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnExit As Button
    Friend WithEvents BtnAdd As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents tabBANK As TabPage
    Friend WithEvents tbOKATO As TextBox
    Friend WithEvents tbBankBIK As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents tbBankName As TextBox
    Friend WithEvents tbNAMEB_S As TextBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components may still be Nothing, so it is disposed only when disposing is true and it
        ' was assigned.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class

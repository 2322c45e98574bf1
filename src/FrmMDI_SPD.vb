' Partial MDI child form implementing MDI.IMDI whose constructor builds its controls, whose
' disposal releases them, and which exposes four grid columns and a shared Filter.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmMDI_SPD
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI

    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally still disposes the base form even if releasing the components throws.
        Try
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
    ''' Shared, so one setting applies to every instance of the form; it starts at All.
    ''' </summary>
    Public Shared Filter As FrmMDI_SPD.FilterSPD = FrmMDI_SPD.FilterSPD.All
    Friend WithEvents SPR_ID_SELNEZO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NPP_SELNEZO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UNI_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents THIRD_PARTY_ID As BCCAS.Data.GridViewTextBoxColumn
End Class

' Designer-generated half of a Windows Forms form class that declares the grid column fields, two
' private integer fields, a background worker and a process-form reference, and releases the
' component container on disposal. The column fields are WithEvents, so handlers in the class can
' bind to them with Handles clauses. The worker and process form are plain fields shared with the
' rest of the partial class.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTransferInformationCl_to_Cl
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only when Dispose is called explicitly (disposing
            ' True); when called from a finalizer, disposing is False and they are skipped. The
            ' Nothing check covers a form whose designer never created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets each column's events be handled through Handles clauses instead of
    ''' AddHandler.
    ''' </summary>
    Friend WithEvents GridViewImageColumn2 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PS_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ACT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMEB_OFORM As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' Unlike its neighbours, this column is the standard Windows Forms DataGridViewTextBoxColumn
    ''' rather than a BCCAS.Data type, so code treating all columns as BCCAS.Data types must allow
    ''' for it.
    ''' </summary>
    Friend WithEvents N_PS As DataGridViewTextBoxColumn
    Friend WithEvents D_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn4 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn5 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn6 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn7 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn8 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn9 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn10 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn11 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn12 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_END As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents R3_G7 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R3_G8 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R3_G10___F2_R3_1_G9 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn13 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents CHECK_321P As BCCAS.Data.GridViewImageColumn
    Friend WithEvents D_OFORM_PEREVOD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents O_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS_MOD_LAST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PS_MOD_LAST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS_DR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F1_VBK_R7_2_1_PRIZ As BCCAS.Data.GridViewImageColumn
    Friend WithEvents F1_7_2_KOD_DAYS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R61_G1___F2_R8_1_G1 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R61_G2___F2_R8_1_G2 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R61_G3___F2_R8_1_G3 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R61_G4___F2_R8_1_G4 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R62_G1___F2_R8_3_G1 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R62_G2___F2_R8_3_G2 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R66_INVEST___F2_R9_3_INVEST As BCCAS.Data.GridViewImageColumn
    Friend WithEvents F2_R67_SUM___F2_R9_4_SUM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_SALDO As BCCAS.Data.GridViewImageColumn
    Friend WithEvents GridViewTextBoxColumn14 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn15 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn16 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents U_ISB_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_138 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_NOT_USE As BCCAS.Data.GridViewTextBoxColumn

    ''' <summary>
    ''' Both integers hold 0 until they are assigned.
    ''' </summary>
    Private _resident_id_from As Integer
    Private _resident_id_to As Integer

    ''' <summary>
    ''' A class-level Dim is Private, and without WithEvents the worker's DoWork, ProgressChanged
    ''' and RunWorkerCompleted events can only be wired with AddHandler. It is Nothing until an
    ''' instance is created.
    ''' </summary>
    Dim wTransfer As BackgroundWorker
    ''' <summary>
    ''' Like the worker, this is a private field that stays Nothing until it is assigned.
    ''' </summary>
    Dim frmProc As FrmProcess
End Class

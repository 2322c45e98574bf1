' Sets up a report form: the constructor builds the designer layout, and Dispose releases the
' designer component container before the base form cleans up. It declares WithEvents grid column
' fields and three empty DataSets that live as long as each form instance.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmSF_LOAD_REPORT

    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose, not when called from
            ' finalization.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            ' Placed in Finally so the base form always disposes, even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these columns' events through Handles clauses.
    ''' </summary>
    Friend WithEvents G08_KOD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_O As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UPD_SF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DEL_SF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents REGNUM_CANCEL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_CANCEL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_CONFIRM_PD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_CONFIRM_VBK_PD_VBK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As BCCAS.Data.GridViewTextBoxColumn

#End Region

    ''' <summary>
    ''' Each DataSet is created with the form and starts with no tables.
    ''' </summary>
    Private DS_Groups As New System.Data.DataSet()
    Private DS_Residents As New System.Data.DataSet()
    Private DS_PS As New System.Data.DataSet()

End Class

Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents INN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODS_9 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM_9 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PEREOF_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MOD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS_MOD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PS_MOD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED_PEREOF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_DOC_PEREOF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_SIGN_PEREOF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_PEREOF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_D_SIGN_EQ_D_BEGIN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_END_PREV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_MOD_EGRUL As BCCAS.Data.GridViewTextBoxColumn

    ''' <summary>
    ''' ReadOnly allows assignment only in this declaration or in a constructor of this class. Later
    ''' code cannot swap the delegate. It may still hold Nothing, and invoking a Nothing delegate
    ''' throws NullReferenceException, so callers must check it first.
    ''' </summary>
    Private ReadOnly _userOperation As Action
    ''' <summary>
    ''' Dim at class level makes these fields Private. Integer fields start at 0, so before
    ''' assignment an id of 0 cannot be told apart from an id that was set to 0.
    ''' </summary>
    Dim _resident_id As Integer
    Dim _ps_id As Integer
    ''' <summary>
    ''' String fields start as Nothing. In Visual Basic, comparing Nothing with "" using = gives
    ''' True, but calling a method such as .Trim or .Length on Nothing throws.
    ''' </summary>
    Dim sResidentType As String
    Dim _dog_id As Integer
    Dim _dog_npp As Integer
    Dim _dog_valk As String
#Region "FrmUK_Credit"
#Region "VIOLATIONS"
    ''' <summary>
    ''' The result sets of the norm check (PS_CHECK_VIOLATIONS), cleared and filled on each check.
    ''' </summary>
    Dim DS_VIOLATIONS As New System.Data.DataSet
#End Region
#Region "MOD"
    ''' <summary>
    ''' List(Of Integer) keeps duplicates and insertion order. The same id added twice stays in
    ''' the list twice.
    ''' </summary>
    Dim listDeleteMOD_ID As New List(Of Integer)
#End Region
#Region "THIRD_PARTY"
    ''' <summary>
    ''' This list follows the same rules as the list above: duplicates kept, order preserved.
    ''' </summary>
    Dim listDeletePS_THIRD_PARTY_ID As New List(Of Integer)
#End Region
#Region "Открытие табов"
    ''' <summary>
    ''' This dictionary is keyed by Integer and made with the form. Dictionary.Add
    ''' with a key that is already present throws ArgumentException, while assigning through the
    ''' indexer replaces the stored TabPage. The two behave differently on a repeated key. Entries
    ''' hold references to TabPage objects, so a page kept here stays reachable even after it is
    ''' removed from tabs.
    ''' </summary>
    Dim currentTabs As New Dictionary(Of Integer, TabPage)
#End Region
#Region "Fill_TransferType_All_Credit"
    ''' <summary>
    ''' These three strings start as Nothing. Treat Nothing and "" as different when testing with
    ''' IsNothing or String.IsNullOrEmpty, and as equal when comparing with =.
    ''' </summary>
    Dim scmbUPOLNOMBText As String
    Dim scmbUPOLNOMR1Text As String
    Dim scmbUPOLNOMR2Text As String
#End Region

#End Region

End Class

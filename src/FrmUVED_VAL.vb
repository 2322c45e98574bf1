Imports BCCAS.Data

Partial Public Class FrmUVED_VAL
    Inherits System.Windows.Forms.Form

    Private GridDocCount As Integer = 0

    Dim strDirPreview As String = ""
    Dim DS_Residents As New DataSet
    ''' <summary>
    ''' In VB the declared bound is the upper index, so this array starts with one element, at index
    ''' 0.
    ''' </summary>
    Dim aStructReplWord(0) As [GLOBAL].StructReplWord
    Dim DS_TypeResidents As New DataSet

    Private NameReport As String = ""

    ''' <summary>
    ''' InitializeComponent must run before any control field is read, because every WithEvents
    ''' field stays Nothing until it is assigned there, and Handles-bound event handlers are
    ''' attached only at that assignment.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the Component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added no container-owned components, so it is
        ' checked first. When disposing is False the call comes from finalization, and managed
        ' objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases so the form's window handle and child controls are
        ' still released.
        MyBase.Dispose(disposing)
    End Sub
    'Required by the Windows Form Designer

End Class

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ClosedXML.Excel
Imports BccAs.Data
Imports System.IO.Directory

Partial Public Class FrmUVED_RUB
    Inherits System.Windows.Forms.Form

    Private GridDocCount As Integer = 0
    Private strDirPreview As String = ""

    Private DS_Residents As New DataSet
    ''' <summary>
    ''' In Visual Basic the number in parentheses is the upper bound, so this array starts with one
    ''' element at index 0 rather than being empty.
    ''' </summary>
    Private aStructReplWord(0) As [GLOBAL].StructReplWord
    ''' <summary>
    ''' Dim at class level is Private, so these are reachable only from this form.
    ''' </summary>
    Dim intSaveRESIDENT_ID As Integer = 0
    Dim intSaveOPL_ID As Integer = 0

    Private DS_TypeResidents As New DataSet

    Private NameReport As String = ""

    'Является обязательной для конструктора форм Windows Forms

    ''' <summary>
    ''' The control fields are declared without New, so they are Nothing until assigned; use them
    ''' only after this call.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, and managed components must
        ' not be touched then; the Nothing check covers a form with no component container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form has to be disposed on both paths so its window handle and child controls
        ' are released.
        MyBase.Dispose(disposing)
    End Sub

End Class

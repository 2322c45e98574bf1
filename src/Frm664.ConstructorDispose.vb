' Constructs the form through InitializeComponent and, on disposal, releases the components
' container before the base Form's own cleanup.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports ClosedXML.Excel
Imports System.IO.Directory
Imports System.IO.Path
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.CLS

Partial Public Class Frm664
    Inherits System.Windows.Forms.Form
    '
    Dim DS_FIO_BOSS As New DataSet
    Dim DS_FIO_ISPOLNITEL As New DataSet
    Dim DS_FIO_ACC As New DataSet
    '
    Private sPathToExportFile As String = ""
    '
    'Обязательно для конструктора форм Windows Forms

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container may be Nothing, and it is released only when disposing is True,
        ' that is, on explicit disposal and not from a finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base cleanup runs last and on both paths.
        MyBase.Dispose(disposing)
    End Sub
End Class

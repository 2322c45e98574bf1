' Windows Forms form that holds two private DataSets, year and month text and a grid table style,
' and exposes public shared strings that any code can set or read without a form instance.
Imports System
Imports System.Security
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.ComponentModel
Imports BCCAS.Base

Partial Public Class Frm402
    Inherits System.Windows.Forms.Form

    Private DS_FIO_BOSS As DataSet = New DataSet
    Private DS_FIO_ISPOLNITEL As DataSet = New DataSet
    Private sYear As String
    Private sMonth As String
    Public lngBANKSCount As Long
    Dim ts As New DataGridTableStyle
    Dim tsColumnsCount As Integer = 0
    Private ExcelAvailable As Boolean

    ''' <summary>
    ''' Shared fields have one copy per process, so a value written through one form instance stays
    ''' visible to every later instance until it is overwritten.
    ''' </summary>
    Public Shared MonthForRep As String
    Public Shared YearForRep As String
    Public Shared DateRunRep As String
    Public Shared YearRunRep As String
    Public Shared MonthRunRep As String
    Public Shared DolOtvLico As String
    Public Shared OtvLico As String
    Public Shared Ispolnit As String
    Public Shared Telefon As String
    Public Shared BanksCount As String
    Public Shared BanksIncludeCount As String

    Public Shared PrizNullOtchetForRep As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from a finalizer; the base call
        ' runs either way.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class

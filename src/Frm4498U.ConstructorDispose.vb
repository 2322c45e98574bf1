Partial Public Class Frm4498U
    Inherits System.Windows.Forms.Form

    Private intForAll As Integer = -1
    Private intChoos As Integer = -1
    ''' <summary>
    ''' These DataSets are created with the form, so the references are never Nothing, but they hold
    ''' no tables until filled.
    ''' </summary>
    Private DS_FIO_ISPOLNITEL As New DataSet
    Private DS_Residents As New DataSet
    Private DS_TypesViolation As New DataSet
    Private DS_SERVICE_OFFICE As New DataSet
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so it can be compared or joined without a
    ''' null check.
    ''' </summary>
    Private sVIOLATIONS As String = ""
    Private SaveStatusBarPanelText As String = ""

    ''' <summary>
    ''' Every WithEvents field stays Nothing until InitializeComponent assigns it, so any code that
    ''' touches controls must come after that call.
    ''' </summary>
    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

    End Sub

    'Переопределяет dispose формы, чтобы очистить список компонентов.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class

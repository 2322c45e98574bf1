' Holds the state of a Windows form: shared flags common to every instance, per-form datasets and
' settings, and a constructor that records the requested action, resident id and optional ps id.
Imports BCCAS
Imports BCCAS.Constants
Imports BCCAS.[DirectCast]

Partial Public Class FrmPS_Contract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so every instance of the form sees one value; each starts False.
    ''' </summary>
    Public Shared FLAG_117_3_14 As Boolean = False
    Public Shared FLAG_117_3_15 As Boolean = False
    Public Shared FLAG_117_4_10 As Boolean = False

    Private _dog_type As String = ""
    Private D_LOAD As String = ""
    Private D_AUTHORISE As String = ""

    ''' <summary>
    ''' When ps_id is omitted it is stored as 0.
    ''' </summary>
    Public Sub New(ByVal action As Action, ByVal resident_id As Integer, Optional ByVal ps_id As Integer = 0)
        InitializeComponent()

        _userOperation = action
        _resident_id = resident_id
        _ps_id = ps_id
    End Sub
    Dim DS_UpolnomBID As New DataSet
    Dim DS_UpolnomRID As New DataSet

    Dim RCFortbF1_R63_D_LIST2 As Boolean = True
    Dim tsgridRAZRESH As New DataGridTableStyle
    Dim tsgridRAZRESHColumnsCount As Integer = 0
    Dim DS_VID_USLUG As New DataSet   'Объявляем переменную - полученный дата сет
    Private _dog_id As Integer = 0
    Private _dog_npp As Integer = 0
    Private PrReadOnly As Boolean = False
    Private pO_CLOSE As String = ""

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, not from a finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

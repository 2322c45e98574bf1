Imports BCCAS.Data
Imports BCCAS
Imports ClosedXML.Excel
Partial Public Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so one value serves every open instance of this form for the whole process; a flag
    ''' set here is not reset when a new form is created.
    ''' </summary>
    Public Shared FLAG_138_6_12_1 As Boolean = False    ' флаг полей 17 и 18 по договору 000ЗИ-0001 от 03.10.2022
    Public Shared FLAG_138_6_12_4 As Boolean = False    ' флаг поля 25 по договору 000ЗИ-0002 от 11.10.2022
    Public Shared FLAG_138_14_2 As Boolean = False      ' флаг поля 49 по договору 000ЗИ-0001 от 03.10.2022
    Public Shared FLAG_117_3_14 As Boolean = False      ' флаг полей 47 и 48 по договору 000ЗИ-0002 от 11.10.2022
    Public Shared FLAG_117_3_15 As Boolean = False      ' флаг полей 47 и 48 по договору 000ЗИ-0003 от 24.10.2022
    Public Shared FLAG_117_4_10 As Boolean = False      ' флаг 118 договору Т-ПК-2713/18 от 06.11.2019

    Dim _dog_type As String = ""


    Dim cmbInPartner_ID As ComboBox = New ComboBox
    Dim DS_InPartner As DataSet = New DataSet
    Dim DS_VIOLATIONS As DataSet = New DataSet
    'Доверенности Кредиторов
    Dim DS_UpolnomBID As DataSet = New DataSet
    Dim DS_UpolnomRID As DataSet = New DataSet
    Private RCFortbDATE As Boolean = True ' 15.10.2008 проверка для tbDATE - проверка на одновременное изменение
    Private RowWithD_PEREVOD As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
    Private RowWithoutD_PEREVOD As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
    Dim tsgridGRAF_VOZVR As New DataGridTableStyle()
    Dim tsgridGRAF_VOZVRColumnsCount As Integer = 0
    Dim tsgridZAIM As New DataGridTableStyle()
    Dim tsgridZAIMColumnsCount As Integer = 0
    Dim VOZVRRowCount As Integer = 0 ' Количество строк Графика возврата
    'Даные по Кодам выплат
    Dim DS_VID_USLUG As DataSet = New DataSet
    '15 оригинал договора
    Dim _dog_id As Integer = 0
    'отделение
    Dim _dog_npp As Integer = 0
    'контроль на запрет редактирования договоров кредитования с общ. статусом 4 (ставки, суммы займов)
    Dim PrReadOnly As Boolean = False

    Dim MaxValuePerevod As Integer = 0
    Dim listPEREVOD_ID_DELETE As List(Of String) = New List(Of String)

    '16 контроль на запрет редактирования договоров
    Dim sRezerv As String = ""


    Dim PR_PS_MOD_138I As Boolean = False
    Dim sO_CLOSE_BEFORE As String = ""

    ''' <summary>
    ''' ps_id is optional and stays 0 when the caller passes only the operation and resident.
    ''' </summary>
    Public Sub New(ByVal operation As Action, ByVal resident_id As Integer, Optional ByVal ps_id As Integer = 0)
        InitializeComponent()
        ' Assigned only after InitializeComponent returns, so any designer-wired handler that
        ' fires during InitializeComponent still sees the field defaults.
        _userOperation = operation
        _resident_id = resident_id
        _ps_id = ps_id
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added no non-control components, hence the
        ' check. On finalizer calls (disposing False) no managed objects are touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called in both paths so the base form still releases its controls and handle.
        MyBase.Dispose(disposing)
    End Sub

End Class

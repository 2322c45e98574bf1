' Sets up the contract form: the constructor records the caller's mode, resident ID, contract ID
' and number, a contract-type switch, a kind string and a call-origin flag in fields. The two
' read-only properties give back the stored contract ID and number, and Dispose releases the
' designer's components.
Imports BCCAS.Data
Imports ELSANOR.FrmOPLATA_Contract
Imports ELSANOR.FrmIn_PartnerContract
Partial Public Class FrmDOGOVOR_Contract
    Inherits System.Windows.Forms.Form

    Public Shared tsGridOPLATAColumnsCount As Int32 = 0
    Public Shared intGridOPLATARowCount As Int32 = 0
    Private ADD_CURRENT_DOGOVOR As Boolean = False
    Private PrAddFromOtherForm As Boolean = False
    ''' <summary>
    ''' The default is "4". The constructor replaces it with "1" only when ShowOnly1_2_3_4_9 is
    ''' True.
    ''' </summary>
    Private TypeContract As String = "4"
    Private strVID_DOG As String = ""
    'Параметры из контстуктора
    'Таблицы настроек
    Private DS_VID_USLUG As New DataSet
    Private DS_VID_KONTR As New DataSet
    Private DS_InPartner As New DataSet
    Private DS_InPartBank As New DataSet

#Region "Запоминаем всех удаленных нерезидентов"
    Dim listDOG_IN_PART_ID_DELETE As New List(Of Integer)
#End Region

#Region "Значения параметров по умолчанию"
    Private PrReadOnly As Boolean = False
#End Region

    'Является обязательной для конструктора форм Windows Forms

    'Свойства
    Public ReadOnly Property NewDOG_ID() As Integer
        Get
            ' This returns whatever the constructor stored from dog_id, which is 0 when the caller
            ' leaves that argument out.
            NewDOG_ID = _dog_id
        End Get
    End Property
    Public ReadOnly Property NewDOG_NPP() As Int32
        Get
            NewDOG_NPP = _dog_npp
        End Get
    End Property

    'КОНСТРУКТОР - получение режимов работы
    Public Sub New(ByVal action As [Action], ByVal resident_id As Int32, Optional ByVal dog_id As Integer = 0, Optional ByVal dog_npp_ As Int32 = 0, Optional ByVal ShowOnly1_2_3_4_9 As Boolean = False, Optional ByVal vid_kontr As String = "", Optional ByVal FromNotDOGOVOR As Boolean = False)
        InitializeComponent()
        ' These fields are assigned after InitializeComponent, so the designer setup runs before
        ' any of them hold the caller's values.
        _userOperation = action
        _resident_id = resident_id
        _dog_id = dog_id
        _dog_npp = dog_npp_
        If ShowOnly1_2_3_4_9 Then
            Me.TypeContract = "1"
        End If
        Me.strVID_DOG = vid_kontr
        PrAddFromOtherForm = FromNotDOGOVOR

    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components field may be Nothing, so the check avoids calling Dispose on a null
        ' reference. The base Dispose runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

' Holds the form's construction and teardown: the constructor builds the controls, then stores the
' requested action, resident id, optional ps id and 138I mode flag in fields. Dispose releases the
' components container before handing off to the base form.
Partial Public Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' These flags are Shared, so one value is seen by every instance of this form, and setting it
    ''' from one instance affects all others.
    ''' </summary>
    Public Shared FLAG_138_6_12_1 As Boolean = False
    Public Shared FLAG_138_6_12_4 As Boolean = False
    Public Shared FLAG_138_14_2 As Boolean = False
    Public Shared FLAG_117_3_14 As Boolean = False
    Public Shared FLAG_117_3_15 As Boolean = False
    Public Shared FLAG_117_4_10 As Boolean = False

    Dim _dog_type As String = ""
    Dim DS_UpolnomBID As New DataSet
    Dim DS_UpolnomRID As New DataSet

    Dim DS_VID_USLUG As New DataSet
    Dim _dog_id As Integer = 0
    Dim _dog_npp As Integer = 0
    Dim PrReadOnly As Boolean = False
    Dim DS_VIOLATIONS As New DataSet
    Dim RCFortbDATE As Boolean = True
    Dim listPEREVOD_ID_DELETE As New List(Of String)
    Dim RowWithD_PEREVOD As New Dictionary(Of String, Object)
    Dim RowWithoutD_PEREVOD As New Dictionary(Of String, Object)
    Dim MaxValuePerevod As Integer = 0
    Dim sRezerv As String = ""

    Dim PR_PS_MOD_138I As Boolean = False
    Dim sO_CLOSE_BEFORE As String = ""

    ''' <summary>
    ''' The controls are initialised before the arguments are stored. When the optional arguments
    ''' are omitted, ps_id is 0 and the 138I mode flag is False.
    ''' </summary>
    Public Sub New(action As Action, resident_id As Integer, _
                   Optional ByVal ps_id As Integer = 0, _
                   Optional ByVal pPR_PS_MOD_138I As Boolean = False)

        ' Этот вызов является обязательным для конструктора.
        InitializeComponent()
        ' Добавьте всю инициализацию внутри InitializeComponent().
        _userOperation = action
        _resident_id = resident_id
        _ps_id = ps_id
        PR_PS_MOD_138I = pPR_PS_MOD_138I
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, not on finalization, and only when
        ' the container exists.
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed on every call, whatever the disposing flag.
        MyBase.Dispose(disposing)
    End Sub

End Class

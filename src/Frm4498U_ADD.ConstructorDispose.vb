Imports System.Data.OleDb
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Frm4498U_ADD
    Inherits System.Windows.Forms.Form

    Dim DS_Residents As New DataSet    'Таблица резидентов
    Dim DS_TypesViolation As New DataSet    'Таблица типов нарушений
    Dim DS_PS As New DataSet
    ''' <summary>
    ''' The count starts at zero before any grid is filled.
    ''' </summary>
    Dim GridCount As Integer = 0
    ''' <summary>
    ''' The form starts out editable unless this flag is set.
    ''' </summary>
    Friend PrReadOnly As Boolean = False

    Dim _Pr173FZ As Boolean = False    'Параметр для определения формы с функционалом 173-ФЗ или нет

    Dim NAMER As String = ""
    Dim VIOLATION_TYPE As String = ""

#Region "Констркутор класса"

    ''' <summary>
    ''' The grid is passed ByRef, but only its current row and the grid reference itself are kept.
    ''' The caller must set the current row before opening the dialog.
    ''' </summary>
    Public Sub New(ByRef _GridVIOL As DataGridView,
                   ByVal Decade As Integer,
                   ByVal _NAMER As String,
                   Optional ByVal Pr173FZ As Boolean = False)
        ' Этот вызов является обязательным для конструктора.


        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        InitializeComponent()
        ' The ten-day period comes only from the caller and is not checked against the grid row.
        iDecade = Decade
        ' Callers that leave out Pr173FZ get False.
        _Pr173FZ = Pr173FZ

        Me.GridVIOL = _GridVIOL
        ' Row is taken once, when the dialog is built, so changing the selection in the grid later
        ' does not change which record this form works on. It is Nothing when the grid has no
        ' current row.
        Me.Row = _GridVIOL.CurrentRow
        NAMER = _NAMER
        ' With no current row, VIOLATION_TYPE stays an empty string and the constructor does not
        ' fail.
        If Row IsNot Nothing Then
            ' FormattedValue gives the text shown in the cell, not the stored value. A grid
            ' without a column named VIOLATION_TYPE makes this lookup throw.
            VIOLATION_TYPE = Row.Cells("VIOLATION_TYPE").FormattedValue.ToString
        End If
    End Sub

#End Region

    'Переопределяет Dispose, чтобы очистить список компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose. components may be Nothing
        ' when the designer created none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is always disposed, whichever branch ran above.
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms


End Class

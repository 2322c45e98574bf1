Imports BCCAS.BL
Imports [GLOBAL]
Imports CrystalDecisions.CrystalReports.Engine
Imports BCCAS.Data
Imports ClosedXML.Excel

Partial Public Class FrmUVED_ENDPS
    Inherits System.Windows.Forms.Form

#Region " Код, автоматически созданный конструктором форм Windows "

    Sub New()
        MyBase.New()

        'Этот вызов является обязательным для конструктора форм Windows.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed objects are released only on an explicit Dispose. During finalization they may
        ' already be collected.
        If disposing Then
            ' components stays Nothing when the designer adds no component that needs a container,
            ' so it must be checked before disposing.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This runs whether or not disposing is True, so the base form always releases its own
        ' window resources, even when managed objects are skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms

#End Region
    Private GridDocCount As Integer = 0
    Private strDirPreview As String = ""
    Private DS_Residents As New DataSet()
    Private DS_PS As New DataSet()
    ''' <summary>
    ''' In Visual Basic the number in the declaration is the upper bound, so this array starts with
    ''' one element at index 0, not empty.
    ''' </summary>
    Private aStructReplWord(0) As StructReplWord
    Private DS_TypeResidents As New DataSet()
    Private NameReport As String = ""
End Class

' Declares the designer-side part of a Windows Forms window: a tab page holding a rich text box, a
' checkbox, grid text columns, a label and a button, plus private state and a shared user-agent
' string. Dispose releases the component container and then the base form.
Imports BCCAS.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmGRAFIC_FILESD_NEW
    Inherits System.Windows.Forms.Form

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tabRTF As TabPage
    Friend WithEvents richTextBox As RichTextBox
    Friend WithEvents chkStream As CheckBox
    Friend WithEvents DATE_F As GridViewTextBoxColumn
    Friend WithEvents ARJFILENAME As GridViewTextBoxColumn
    Friend WithEvents PR_KVITOK_NAME As GridViewTextBoxColumn
    Friend WithEvents STATUS_CHECK_DESCR As GridViewTextBoxColumn
    Friend WithEvents ND As GridViewTextBoxColumn
    Friend WithEvents FILE_ID As GridViewTextBoxColumn
    Friend WithEvents NPP_ID As GridViewTextBoxColumn
    Friend WithEvents txtPR_NOT_REC_SEND As Label
    Friend WithEvents btn4512NotRec As Button

    ''' <summary>
    ''' Being ReadOnly, this delegate can be assigned only at its declaration or in a constructor of
    ''' this class.
    ''' </summary>
    Private ReadOnly _userOperation As Action
    Private _PIC As Byte()

    'Связанные таблицы

    Private MapLocation As Point
    ''' <summary>
    ''' Point is a value type, so this starts as (0,0) until assigned.
    ''' </summary>
    Private MouseDownPoint As Point

    ''' <summary>
    ''' Shared, so every instance of the form reads this one fixed string.
    ''' </summary>
    Public Shared ReadOnly UserAgent As String = "Mozilla/4.0 (compatible; MSIE 7.0; Windows NT 6.2; .NET4.0E; .NET4.0C)"

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skips cleanup when called from a finalizer (disposing False) or when no container
            ' was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally so the base form is disposed even if the container's Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

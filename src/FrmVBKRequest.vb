' Declares the controls of a Windows Forms form as WithEvents fields and overrides Dispose so that
' the form's component container is released before the base form tears itself down. The controls
' include a grid with four text columns and buttons whose names pair them with that grid. There
' are also text boxes, labels, check boxes, group boxes, three radio buttons and plain buttons.
Imports BCCAS.Constants
Imports System.IO.Compression
Imports System.Security
Imports System.Xml.Serialization
Imports BCCAS.Data


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmVBKRequest
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed components
            ' are left alone. The Nothing check covers a form that never created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these fields WithEvents lets methods handle the controls' events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents Label21 As Label
    Friend WithEvents tbKPP2 As TextBox
    Friend WithEvents tbINN2 As TextBox
    Friend WithEvents gvIN_PART As BCCAS.Data.GridView
    Friend WithEvents bAdd_InPart As Button
    Friend WithEvents bEdit_InPart As Button
    Friend WithEvents bRemove_InPart As Button
    Friend WithEvents bUp_InPart As Button
    Friend WithEvents bDown_InPart As Button
    Friend WithEvents XML_VBK_IN_PART_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D101 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D102 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D103 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents tbDOCUMENT_DATE As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents tbDOCUMENT_NUMBER As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents chkFillResident As CheckBox
    Friend WithEvents chkFillResidentN As CheckBox
    Friend WithEvents chkWithoutSum As CheckBox
    Friend WithEvents GbFile As GroupBox
    Friend WithEvents chkNewDirectory As CheckBox
    Friend WithEvents tbNewDirectory As TextBox
    Friend WithEvents BtnFolderBrowser As Button
    Friend WithEvents tbFilePath As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lb11_1 As Label
    Friend WithEvents btnMakeArch As Button
    Friend WithEvents grbBankResident As GroupBox
    Friend WithEvents cmbResidents As ComboBox
    Friend WithEvents chkBankResident As CheckBox
    Friend WithEvents btnFindResident As Button
    Friend WithEvents btnFillFromXml As Button
    Friend WithEvents grbO_CLOSE As GroupBox
    Friend WithEvents rb181I As RadioButton
    Friend WithEvents rb138I As RadioButton
    Friend WithEvents Label24 As Label
    Friend WithEvents rb117I As RadioButton

End Class

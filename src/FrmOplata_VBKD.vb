' Designer-side part of a Windows Forms form: it releases the form's component container on
' disposal and declares the third-party and service-type controls, each WithEvents so Handles
' clauses elsewhere in the class can bind to them.
Option Strict On

Imports BCCAS.FrmOplataLibrary
Imports BCCAS.Classes.FrmOplataWorker
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmOplata_VBKD
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtTHIRD_PARTY_INN As Label
    Friend WithEvents btnAddThirdParty As Button
    Friend WithEvents cmbTHIRD_PARTY As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents cmbVID_USLUG As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents tbNAME_USLUG As TextBox
    Friend WithEvents btnSelectVID_USLUG As Button

End Class

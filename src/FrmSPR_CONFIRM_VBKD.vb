' Designer-maintained part of a partial Windows Forms class that declares the form's controls as
' WithEvents fields and disposes the form's component container along with the form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports BCCAS.Data
Imports System.Web
Imports BCCAS.BCCASThirdPartyForm
Imports ClosedXML.Excel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmSPR_CONFIRM_VBKD
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' Components are disposed only on an explicit Dispose call, when disposing is True,
            ' and only if the container was ever created.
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
    ''' WithEvents lets methods with Handles clauses on these fields receive their events, and
    ''' assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents tbSUM1_N_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM1_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tbU_ISB_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtU_ISB_ID As System.Windows.Forms.Label
    Friend WithEvents chkPR_FTS_LETTER As System.Windows.Forms.CheckBox
    Friend WithEvents tbFTS_LETTER_NUMBER As System.Windows.Forms.TextBox
    Friend WithEvents tbFTS_LETTER_DATE As System.Windows.Forms.TextBox
    Friend WithEvents lbFTS_LETTER_DATE As System.Windows.Forms.Label
    Friend WithEvents lbFTS_LETTER_NUMBER As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents gbTHIRD_PARTY As GroupBox
    Friend WithEvents tbTHIRD_PARTY_KODS_NAME As TextBox
    Friend WithEvents tbTHIRD_PARTY_KODS As TextBox
    Friend WithEvents btnFindThirdParty As Button
    ''' <summary>
    ''' Fields prefixed txt here are Labels, while the matching input fields use the tb prefix.
    ''' </summary>
    Friend WithEvents txtTHIRD_PARTY As Label
    Friend WithEvents txtTHIRD_PARTY_KODS As Label
    Friend WithEvents tbTHIRD_PARTY_INN As TextBox
    Friend WithEvents txtTHIRD_PARTY_INN As Label
    Friend WithEvents btnAddThirdParty As Button
    Friend WithEvents cmbTHIRD_PARTY As ComboBox

    ' Документ выгружается в (1-ПД, 0-ВБК)

End Class

' Declares the controls and the per-instance state of a Windows Forms dialog. The
' DesignerGenerated attribute marks it as the Windows Forms designer's part of the class. Every
' control field is Friend WithEvents, so methods of the class can handle their events with Handles
' clauses, and those handlers move to a new object whenever a field is reassigned. Input comes in
' through labelled TextBox, MaskedTextBox and ComboBox fields, grouped by GroupBox and TabPage
' containers. The id and the accepted flag are ReadOnly and can be set only in their declaration
' or in a constructor, while IsCorrect is a public field that any caller may write.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmXmlDoc_UKContract
    Inherits System.Windows.Forms.Form

    'Требуется для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtDate As System.Windows.Forms.Label
    Friend WithEvents txtPassportN As System.Windows.Forms.Label
    Friend WithEvents txtPassportSep1 As System.Windows.Forms.Label
    Friend WithEvents txtPassportSep2 As System.Windows.Forms.Label
    Friend WithEvents txtPassportSep3 As System.Windows.Forms.Label
    Friend WithEvents txtPassportSep4 As System.Windows.Forms.Label
    Friend WithEvents cbPasport_20 As System.Windows.Forms.ComboBox
    Friend WithEvents cbPasport_22 As System.Windows.Forms.ComboBox
    Friend WithEvents txtBank As System.Windows.Forms.Label
    ''' <summary>
    ''' A MaskedTextBox accepts input only where its mask allows it. Its Text can include or drop
    ''' the mask literals depending on TextMaskFormat, so code that reads tbPasport_1 and the other
    ''' masked fields gets the format those settings choose.
    ''' </summary>
    Friend WithEvents tbPasport_1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents tbBank As System.Windows.Forms.TextBox
    Friend WithEvents bAccept As System.Windows.Forms.Button
    Friend WithEvents bCheck As System.Windows.Forms.Button
    ''' <summary>
    ''' tbPasport_2 and tbPasport_3 are MaskedTextBox fields like tbPasport_1, and the same masking
    ''' rules apply when their Text is read.
    ''' </summary>
    Friend WithEvents tbPasport_2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbPasport_3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents gbPS As System.Windows.Forms.GroupBox
    Friend WithEvents txtR12345 As System.Windows.Forms.Label
    Friend WithEvents cbR12345 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The only TabControl field. currentTabs stores TabPage values, keyed by section, so code that
    ''' swaps pages can restore the one that was last shown.
    ''' </summary>
    Friend WithEvents tabs As System.Windows.Forms.TabControl
    Friend WithEvents tabResident As System.Windows.Forms.TabPage
    Friend WithEvents tbKpp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbInn As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbRegNum As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtInnKppSep As System.Windows.Forms.Label
    Friend WithEvents txtInnKpp As System.Windows.Forms.Label
    Friend WithEvents txtRegNum As System.Windows.Forms.Label
    Friend WithEvents tbOfis As System.Windows.Forms.TextBox
    Friend WithEvents txtOfis As System.Windows.Forms.Label
    Friend WithEvents tbKorpus As System.Windows.Forms.TextBox
    Friend WithEvents txtKorpus As System.Windows.Forms.Label
    Friend WithEvents tbDom As System.Windows.Forms.TextBox
    Friend WithEvents txtDom As System.Windows.Forms.Label
    Friend WithEvents tbNPunkt As System.Windows.Forms.TextBox
    Friend WithEvents txtNPunkt As System.Windows.Forms.Label
    Friend WithEvents tbUlica As System.Windows.Forms.TextBox
    Friend WithEvents txtUlica As System.Windows.Forms.Label
    Friend WithEvents tbGorod As System.Windows.Forms.TextBox
    Friend WithEvents txtGorod As System.Windows.Forms.Label
    Friend WithEvents tbRajon As System.Windows.Forms.TextBox
    Friend WithEvents txtRajon As System.Windows.Forms.Label
    Friend WithEvents tbSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtSubject As System.Windows.Forms.Label
    Friend WithEvents tbResident As System.Windows.Forms.TextBox
    Friend WithEvents txtResident As System.Windows.Forms.Label
    Friend WithEvents tabInPart As System.Windows.Forms.TabPage
    Friend WithEvents bEdit_InPart As System.Windows.Forms.Button
    Friend WithEvents bDown_InPart As System.Windows.Forms.Button
    Friend WithEvents bUp_InPart As System.Windows.Forms.Button
    Friend WithEvents bRemove_InPart As System.Windows.Forms.Button
    Friend WithEvents bAdd_InPart As System.Windows.Forms.Button
    ''' <summary>
    ''' This grid is declared as BCCAS.Data.GridView, not the standard DataGridView, so its members
    ''' and events come from that library's type.
    ''' </summary>
    Friend WithEvents gvIN_PART As BCCAS.Data.GridView
    Friend WithEvents gbMainInPart As System.Windows.Forms.GroupBox
    Friend WithEvents txtD101_DESC As System.Windows.Forms.Label
    Friend WithEvents txtD103_DESC As System.Windows.Forms.Label
    Friend WithEvents txtD102_DESC As System.Windows.Forms.Label
    Friend WithEvents tabDogovor As System.Windows.Forms.TabPage
    Friend WithEvents cbD107 As System.Windows.Forms.ComboBox
    Friend WithEvents tbD109 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbD105 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtD106 As System.Windows.Forms.Label
    Friend WithEvents txtD109 As System.Windows.Forms.Label
    Friend WithEvents tbD108 As System.Windows.Forms.TextBox
    Friend WithEvents txtD108 As System.Windows.Forms.Label

#Region "Variables"

    'Variables
    Private ReadOnly XML_VBK_ID%

    'Запись находится в очереди для утверждения
    Private ReadOnly IsAccepted As Boolean

    ''' <summary>
    ''' Unlike the ReadOnly fields above, IsCorrect is public and writable. It starts as False, the
    ''' default for Boolean, until some code assigns it.
    ''' </summary>
    Public IsCorrect As Boolean

    ''' <summary>
    ''' Keyed by section index, this holds the tab last open in each section so that switching back
    ''' restores it. Keys are unique: Add with a key already present throws ArgumentException, while
    ''' assigning through the indexer replaces the page stored under that key.
    ''' </summary>
    Private currentTabs As New Dictionary(Of Integer, TabPage)

#End Region

End Class

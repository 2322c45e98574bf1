<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm665_2018
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grbPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbPrintForm As System.Windows.Forms.GroupBox
    Friend WithEvents chkCreatePrintForm As System.Windows.Forms.CheckBox
    Friend WithEvents btnfbdPrint As System.Windows.Forms.Button
    Friend WithEvents tbPrintFilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bntClose As System.Windows.Forms.Button
    Friend WithEvents btnMakeReport As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents grbHead As System.Windows.Forms.GroupBox
    Friend WithEvents grbExecutor As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbH_DOL As System.Windows.Forms.TextBox
    Friend WithEvents cmbH_FIO As System.Windows.Forms.ComboBox
    Friend WithEvents tbE_EMAIL As System.Windows.Forms.TextBox
    Friend WithEvents tbE_TEL As System.Windows.Forms.TextBox
    Friend WithEvents tbE_DOL As System.Windows.Forms.TextBox
    Friend WithEvents cmbE_FIO As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbD_SIGN As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM As System.Windows.Forms.TextBox
    Friend WithEvents gbGauge As System.Windows.Forms.GroupBox
    Friend WithEvents btnMonth_D_SIGN As System.Windows.Forms.Button
    Friend WithEvents chkCreateXml As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnfbdXml As System.Windows.Forms.Button
    Friend WithEvents tbXmlFilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnPRIMClear As System.Windows.Forms.Button
    Friend WithEvents btnPRIMShow As System.Windows.Forms.Button
    Friend WithEvents status As System.Windows.Forms.StatusStrip
    Friend WithEvents lbInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents chkKLIKO As CheckBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents btnfbdKLIKO As Button
    Friend WithEvents tbKLIKOFilePath As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents chkPTK_PCD As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents btnfbdPTK_PCD As Button
    Friend WithEvents tbPTK_PCDFilePath As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents grbPTK_PCD_Bank As GroupBox
    Friend WithEvents rbtnOther As RadioButton
    Friend WithEvents tbBIK_REGNB As TextBox
    Friend WithEvents rbtnREGNB As RadioButton
    Friend WithEvents rbtnBIK As RadioButton
    Friend WithEvents tbRegN As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents cmbTUName As ComboBox
    Friend WithEvents cmbTUCode As ComboBox
    Friend WithEvents Label16 As Label
End Class

Partial Class FrmSELNEZO_IMPORT
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnShowPS As System.Windows.Forms.Button
    Friend WithEvents btnShowSPR_CONFIRM As System.Windows.Forms.Button
    Friend WithEvents btnShowSPR_VAL_OPR As System.Windows.Forms.Button
    Friend WithEvents btnShowSPR_RUB As System.Windows.Forms.Button
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents RadioBtn_AllSelected As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtn_AllCheckedSelected As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtn_AllChecked As System.Windows.Forms.RadioButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnProt As System.Windows.Forms.Button
    Friend WithEvents GbXmlFile As System.Windows.Forms.GroupBox
    Friend WithEvents tbNameXmlFile As System.Windows.Forms.TextBox
    Friend WithEvents btnFindXmlFile As System.Windows.Forms.Button
    Friend WithEvents BtnPreviewDoc As System.Windows.Forms.Button
    Friend WithEvents chkLoad As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintToPrinter As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintToFile As System.Windows.Forms.CheckBox
    Friend WithEvents gbForce As System.Windows.Forms.GroupBox
    Friend WithEvents gbForceSelect As System.Windows.Forms.GroupBox
    Friend WithEvents tbPathToFile As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtBaseNumber As System.Windows.Forms.TextBox
    Friend WithEvents cmbNameR As System.Windows.Forms.ComboBox
    Friend WithEvents gbDate As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED_BANK As System.Windows.Forms.TextBox
    Friend WithEvents tbD_OFORM_PEREOFORM As System.Windows.Forms.TextBox
End Class

Partial Class FrmUVED_ALL_173_19_1
    Inherits System.Windows.Forms.Form

    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtDOLGNOST As System.Windows.Forms.TextBox
    Friend WithEvents txtTELEFON As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents TxtFIO As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents GBTypeDoing As System.Windows.Forms.GroupBox
    Friend WithEvents chkboxToPrint As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxToFile As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxToLog As System.Windows.Forms.CheckBox
    Friend WithEvents TxtDATE_MAKE As System.Windows.Forms.TextBox
    Friend WithEvents GbContent As System.Windows.Forms.GroupBox
    Friend WithEvents GbTuner As System.Windows.Forms.GroupBox
    Friend WithEvents btnMake As System.Windows.Forms.Button
    Friend WithEvents btnTunerTemplate As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtTemplatePath As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderTemplateBrowser As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LbNAMER As System.Windows.Forms.Label
    Friend WithEvents btnRestoreTemplate As System.Windows.Forms.Button
    Friend WithEvents btnTunerFileName As System.Windows.Forms.Button
    Friend WithEvents btnShowJournal As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbStatusUved As System.Windows.Forms.ComboBox
    Friend WithEvents chk173_1_2 As CheckBox
    Friend WithEvents btnTunerRekvResident As Button
End Class

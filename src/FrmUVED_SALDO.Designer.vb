Partial Class FrmUVED_SALDO
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents TxtDOLGNOST As Windows.Forms.TextBox
    Friend WithEvents txtTELEFON As Windows.Forms.TextBox
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents TxtFilePath As Windows.Forms.TextBox
    Friend WithEvents TxtFIO As Windows.Forms.TextBox
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents cmbResidents As Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As Windows.Forms.Button
    Friend WithEvents Label8 As Windows.Forms.Label
    Friend WithEvents btnClear As Windows.Forms.Button
    Friend WithEvents btnSelect As Windows.Forms.Button
    Friend WithEvents GbUslOtbora As Windows.Forms.GroupBox
    Friend WithEvents btnPreview As Windows.Forms.Button
    Friend WithEvents GBTypeDoing As Windows.Forms.GroupBox
    Friend WithEvents chkboxToPrint As Windows.Forms.CheckBox
    Friend WithEvents chkboxToFile As Windows.Forms.CheckBox
    Friend WithEvents chkboxToLog As Windows.Forms.CheckBox
    Friend WithEvents TxtDATE_MAKE As Windows.Forms.TextBox
    Friend WithEvents GbContent As Windows.Forms.GroupBox
    Friend WithEvents GbTuner As Windows.Forms.GroupBox
    Friend WithEvents btnMake As Windows.Forms.Button
    Friend WithEvents btnTunerTemplate As Windows.Forms.Button
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents TxtTemplatePath As Windows.Forms.TextBox
    Friend WithEvents BtnFolderTemplateBrowser As Windows.Forms.Button
    Friend WithEvents ProgressBar1 As Windows.Forms.ProgressBar
    Friend WithEvents LbNAMER As Windows.Forms.Label
    Friend WithEvents btnRestoreTemplate As Windows.Forms.Button
    Friend WithEvents btnTunerFileName As Windows.Forms.Button
    Friend WithEvents btnShowJournal As Windows.Forms.Button
    Friend WithEvents cmbKodContract As Windows.Forms.ComboBox
    Friend WithEvents txtD_CALC As Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As Windows.Forms.GroupBox
    Friend WithEvents Label3_1 As Windows.Forms.Label
    Friend WithEvents rbtnAll As Windows.Forms.RadioButton
    Friend WithEvents rbtnMinus As Windows.Forms.RadioButton
    Friend WithEvents rbtnPlus As Windows.Forms.RadioButton
    Friend WithEvents rbtnNull As Windows.Forms.RadioButton
    Friend WithEvents btnTunerRekvResident As Windows.Forms.Button
    Friend WithEvents rbtnNotNull As Windows.Forms.RadioButton
End Class

Partial Class FrmUVED_ALL_RUB
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label19 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TxtDOLGNOST As TextBox
    Friend WithEvents txtTELEFON As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TxtFilePath As TextBox
    Friend WithEvents TxtFIO As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cmbResidents As ComboBox
    Friend WithEvents btnFindResident As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents btnClear As Button
    Friend WithEvents btnSelect As Button
    Friend WithEvents GbUslOtbora As GroupBox
    Friend WithEvents btnPreview As Button
    Friend WithEvents GBTypeDoing As GroupBox
    Friend WithEvents chkboxToPrint As CheckBox
    Friend WithEvents chkboxToFile As CheckBox
    Friend WithEvents chkboxToLog As CheckBox
    Friend WithEvents TxtDATE_MAKE As TextBox
    Friend WithEvents txtD_REFER_END As TextBox
    Friend WithEvents txtD_REFER_BEG As TextBox
    Friend WithEvents GbContent As GroupBox
    Friend WithEvents GbTuner As GroupBox
    Friend WithEvents btnMake As Button
    Friend WithEvents btnTunerTemplate As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtTemplatePath As TextBox
    Friend WithEvents BtnFolderTemplateBrowser As Button
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents LbNAMER As Label
    Friend WithEvents btnRestoreTemplate As Button
    Friend WithEvents btnTunerFileName As Button
    Friend WithEvents btnShowJournal As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents CmbStatusUved As ComboBox
    Friend WithEvents chkbBezPS As CheckBox
    Friend WithEvents chkbBezKODOP As CheckBox
    Friend WithEvents btnTunerRekvResident As Button
End Class

Partial Class FrmPDD
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chkPR_NOT_CALC As System.Windows.Forms.CheckBox

    Friend WithEvents TabSPR_CONFIRM As System.Windows.Forms.TabControl
    Friend WithEvents TabOSNOV As System.Windows.Forms.TabPage
    Friend WithEvents TabDopInfo As System.Windows.Forms.TabPage
    Friend WithEvents tbD_KONTR_SROK As System.Windows.Forms.TextBox
    Friend WithEvents cmbKONTR_SROK As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents tbKONTR_SROK_PS As System.Windows.Forms.TextBox
    Friend WithEvents tbKONTR_SROK_DOGOVOR As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents tbD_CLOSE_DR As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents tbN_PS_DR As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tbSPR_ID_SELNEZO As System.Windows.Forms.TextBox
    Friend WithEvents tbNPP_SELNEZO As System.Windows.Forms.TextBox
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents GBoxKONTR_SROK As System.Windows.Forms.GroupBox
    Friend WithEvents GBoxSELNEZO As System.Windows.Forms.GroupBox
    Friend WithEvents GBoxPS_DR As System.Windows.Forms.GroupBox
    Friend WithEvents GBoxOsnov As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnClrDogovor As System.Windows.Forms.Button
    Friend WithEvents tbD_KONTR As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents tbN_KONTR As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents btnFindDogovor As System.Windows.Forms.Button
    Friend WithEvents tbD_DOPSOGL As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents tbN_DOPSOGL As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents TabSprInfo As System.Windows.Forms.TabPage
    Friend WithEvents gbSPRInfo As System.Windows.Forms.GroupBox
    Friend WithEvents tbNPP As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED As System.Windows.Forms.TextBox
    Friend WithEvents tbD_PRED_BANK As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnNewSPR As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnOldSPR As System.Windows.Forms.RadioButton
    Friend WithEvents cmbNumberSpravki As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class

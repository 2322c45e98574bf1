Partial Class FrmUVED_ENDPS
    Inherits System.Windows.Forms.Form

    Friend WithEvents CmbStatusUved As System.Windows.Forms.ComboBox
    Friend WithEvents btnTunerRekvResident As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnMinus As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPlus As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNull As System.Windows.Forms.RadioButton
    Friend WithEvents Label3_1 As System.Windows.Forms.Label
    Friend WithEvents txtD_CALC As System.Windows.Forms.TextBox
    Friend WithEvents rbtnNotNull As System.Windows.Forms.RadioButton
End Class

Imports BCCAS.Data

Partial Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

    Friend WithEvents GridViewTextBoxColumn10 As GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn12 As GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn13 As GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn31 As GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn32 As GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn33 As GridViewTextBoxColumn
    Friend WithEvents Column1 As GridViewTextBoxColumn
    Friend WithEvents pnlZadolFormula As Panel
    Friend WithEvents Label103 As Label
    Friend WithEvents Label102 As Label
    Friend WithEvents Label101 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents Label99 As Label
    Friend WithEvents Label98 As Label
    Friend WithEvents lbZadolFormula1 As Label
    Friend WithEvents lbZadolFormula As Label
    Friend WithEvents tbF2_R67_SUM As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents chkF2_R66_INVEST As CheckBox
    Friend WithEvents Label66 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents tabRI_7_3 As TabPage
    Friend WithEvents tbF2_R3_G10 As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents tbF2_R3_G8 As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents tbR3_G7 As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents gridTransh As GridView
    Friend WithEvents btnTranshEdit As Button
    Friend WithEvents btnTranshRemove As Button
    Friend WithEvents btnTranshAdd As Button
    Friend WithEvents chkF2_R9_1_2 As CheckBox
    Friend WithEvents chkF2_R9_1_1 As CheckBox
    Friend WithEvents Label58 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents gridGrafVozvr As GridView
    Friend WithEvents tbF2_R8_2 As TextBox
    Friend WithEvents Label85 As Label
    Friend WithEvents tbF2_R61_G4 As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents tbF2_R61_G3 As TextBox
    Friend WithEvents Label52 As Label
    Friend WithEvents cmbF2_R61_G2 As ComboBox
    Friend WithEvents Label51 As Label
    Friend WithEvents tbF2_R61_G1 As TextBox
    Friend WithEvents Label50 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents gridZaim As GridView
    Friend WithEvents btnGrafEdit As Button
    Friend WithEvents btnGrafRemove As Button
    Friend WithEvents btnGrafAdd As Button
    Friend WithEvents btnZaimEdit As Button
    Friend WithEvents btnZaimRemove As Button
    Friend WithEvents btnZaimAdd As Button
    Friend WithEvents tbF2_R62_G3_DATE As TextBox
    Friend WithEvents Label89 As Label
    Friend WithEvents cmbF2_R62_G1 As ComboBox
End Class

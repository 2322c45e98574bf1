Partial Class FrmUVED_SALDO
    Inherits System.Windows.Forms.Form

    Friend WithEvents rbtnPDF As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnDOC As System.Windows.Forms.RadioButton
    Friend WithEvents GridDoc As BCCAS.Data.GridView
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER_S As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TELEX As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents INN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents POST_ADRESS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SERVICE_OFFICE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents COUNT_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_MAKE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents LbCount As System.Windows.Forms.Label
End Class

Partial Class FrmOplataD
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ND_CBR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G0121_CBR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G221_CBR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G222_CBR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G28221_CBR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G28212_CBR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents EXIST_CBR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents COMMENT_CBR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FILE_NAME_QUERY As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents REC_ID_FULL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FILE_NAME_ARJ As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FILE_NAME_CBR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FILE_NAME_ES As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents REC_ID_FULL_ES As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMEV_CBR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents STATUS_DT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents chkPR_NOT_BANK_UK As System.Windows.Forms.CheckBox
    Friend WithEvents gbNotBankUK As System.Windows.Forms.GroupBox
    Friend WithEvents tbREGNB_NOT_BANK_UK2 As System.Windows.Forms.TextBox
    Friend WithEvents tbREGNB_NOT_BANK_UK1 As System.Windows.Forms.TextBox
    Friend WithEvents txtRegnbNotBankUK As System.Windows.Forms.Label
    Friend WithEvents txtRegnbNotBankUK2 As System.Windows.Forms.Label
    Friend WithEvents gbCASH As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_CASH_SCHET_KASSA As System.Windows.Forms.TextBox
    Friend WithEvents txtD_CASH_SCHET_KASSA As System.Windows.Forms.Label
    Friend WithEvents cmbPR_CASH As System.Windows.Forms.ComboBox
    Private WithEvents btnPrim_Info As System.Windows.Forms.PictureBox
    Friend WithEvents tbPRIM_Full As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents chkCASH_PRIZ_OUT As System.Windows.Forms.CheckBox
    Friend WithEvents txtCASH_PRIZ_OUT As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents tbD_CASH_IMPORT As System.Windows.Forms.TextBox
    Friend WithEvents txtD_CASH_IMPORT As System.Windows.Forms.Label
    Friend WithEvents gbTHIRD_PARTY As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindThirdParty As System.Windows.Forms.Button
    Friend WithEvents txtTHIRD_PARTY As System.Windows.Forms.Label
    Friend WithEvents txtTHIRD_PARTY_KODS As System.Windows.Forms.Label
    Friend WithEvents tbTHIRD_PARTY_INN As System.Windows.Forms.TextBox
    Friend WithEvents txtTHIRD_PARTY_INN As System.Windows.Forms.Label
    Friend WithEvents btnAddThirdParty As System.Windows.Forms.Button
    Friend WithEvents cmbTHIRD_PARTY As System.Windows.Forms.ComboBox
    Friend WithEvents tbTHIRD_PARTY_KODS_NAME As System.Windows.Forms.TextBox
    Friend WithEvents tbTHIRD_PARTY_KODS As System.Windows.Forms.TextBox
    Friend WithEvents tbZarubezhSchet_SWIFT As System.Windows.Forms.TextBox
    Friend WithEvents tbZarubezhSchet_BankName As System.Windows.Forms.TextBox
    Friend WithEvents btnZarubezhSchet_Add As System.Windows.Forms.Button
    Friend WithEvents btnZarubezhSchet_Find As System.Windows.Forms.Button
    Friend WithEvents cmbZARUBEZH_SCHET As System.Windows.Forms.ComboBox
    Friend WithEvents txtZarubezhSchet As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class

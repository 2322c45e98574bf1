Partial Class FrmDOGOVOR_Credit
    Inherits System.Windows.Forms.Form

    'Windows Form Designer'
    Public Shared tsGridOPLATAColumnsCount As Integer = 0
    Public Shared intGridOPLATARowCount As Integer = 0

    Friend WithEvents btnEditOplata As System.Windows.Forms.Button
    Friend WithEvents btnRemoveOplata As System.Windows.Forms.Button
    Friend WithEvents btnAddOplata As System.Windows.Forms.Button
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPL_RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPL_DOG_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPL_DOG_NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPL_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_REFER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DIRECTION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODOP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TYPE_99010 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_DOPSOGL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_DOPSOGL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VALP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_OZHID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KOR As BCCAS.Data.GridViewImageColumn
    Friend WithEvents N_KOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPL_KODS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODS_IN_BANK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_PRED_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KOD_VAL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents REGNB As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DKOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_138 As BCCAS.Data.GridViewTextBoxColumn

    Friend WithEvents chkPRIZ_AFFILIATED As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DOG_IN_PART_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PARTNER_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMEP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMES As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_AFFILIATED As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents INN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAME_TYPE As BCCAS.Data.GridViewTextBoxColumn

#Region " GETTERS / SETTERS "


    Public ReadOnly Property NewDOG_ID() As Integer
        Get
            Return _dog_id
        End Get
    End Property

    Public ReadOnly Property NewDOG_NPP() As Integer
        Get
            Return _dog_npp
        End Get
    End Property

#End Region


    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents TabPS_Contract As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabIn_PartnerRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabContractRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents TabDopInformation As System.Windows.Forms.TabPage
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents tbNameValw As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents tbSUMK As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents tbD_END As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents cmbKodContract As System.Windows.Forms.ComboBox

    Friend WithEvents tbR3_G7 As System.Windows.Forms.TextBox
    Friend WithEvents cmbKVALK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbListInPartner As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class

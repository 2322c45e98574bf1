Partial Class Frm4498U_ADD
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle95 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle96 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle98 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle99 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle100 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle101 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle102 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle103 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle104 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle105 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle106 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle107 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle108 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm4498U_ADD))
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.ToolTipKODOP = New System.Windows.Forms.ToolTip(Me.components)
        Me.tab4498U_D = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.tabVIOLATION = New System.Windows.Forms.TabPage()
        Me.tbVIOLATION = New System.Windows.Forms.GroupBox()
        Me.gbDocForReference = New System.Windows.Forms.GroupBox()
        Me.TabGrids = New System.Windows.Forms.TabControl()
        Me.Tabold = New System.Windows.Forms.TabPage()
        Me.TabOplata = New System.Windows.Forms.TabPage()
        Me.GridOplata = New BCCAS.Data.GridView()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_REFER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_REFER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODOP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_OUT = New BCCAS.Data.GridViewImageColumn()
        Me.D_PLAT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_SPR_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KONTR_PS_DOG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR_PS_DOG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOG_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOG_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOG_ID_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOG_NPP_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TabSPR_VAL_OPR = New System.Windows.Forms.TabPage()
        Me.GridVO = New BCCAS.Data.GridView()
        Me.VO_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_N_UVED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_D_SPR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_KODOP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_D_PRED_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TabSPR_CONFIRM = New System.Windows.Forms.TabPage()
        Me.GridPD = New BCCAS.Data.GridView()
        Me.PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn2 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_KODD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_D_PRED_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TabSPR_RUB = New System.Windows.Forms.TabPage()
        Me.GridRF = New BCCAS.Data.GridView()
        Me.RF_PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RF_SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RF_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RF_D_ZACH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RF_KODOP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RF_SUM_RUB = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RF_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RF_SUM_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RF_N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RF_D_PRED_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TabUK = New System.Windows.Forms.TabPage()
        Me.GridUK = New BCCAS.Data.GridView()
        Me.UK_PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UK_N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UK_D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UK_N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UK_D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UK_KVALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UK_SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UK_D_END = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UK_D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TabPS_MOD = New System.Windows.Forms.TabPage()
        Me.GridMOD = New BCCAS.Data.GridView()
        Me.MOD_PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MOD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MOD_N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MOD_D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MOD_KVALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MOD_SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MOD_N_PS_MOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MOD_D_PS_MOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MOD_D_SIGN_PEREOF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MOD_N_DOC_PEREOF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MOD_D_PRED_PEREOF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MOD_PRIZ_PEREOF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MOD_D_END_PREV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbDocument = New System.Windows.Forms.ComboBox()
        Me.grbVioletion = New System.Windows.Forms.GroupBox()
        Me.btnMonth_D_KONTR = New System.Windows.Forms.Button()
        Me.btnMonth_DATE_DEF_VIOLATION = New System.Windows.Forms.Button()
        Me.btnMonth_DATE_VIOLATION = New System.Windows.Forms.Button()
        Me.tbD_KONTR = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.tbN_KONTR = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.tbD_PS = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cmbPS = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbDATE_DEF_VIOLATION = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbNameVal = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbDATE_VIOLATION = New System.Windows.Forms.TextBox()
        Me.cmbKOD_VAL = New System.Windows.Forms.ComboBox()
        Me.tbSUM_VIOLATION = New System.Windows.Forms.TextBox()
        Me.grbResident = New System.Windows.Forms.GroupBox()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbResident = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.tbN_ACCEPT_AKT = New System.Windows.Forms.TextBox()
        Me.btnMove = New System.Windows.Forms.Button()
        Me.tbD_ACCEPT_AKT = New System.Windows.Forms.TextBox()
        Me.tbN_PUNKT = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tabResident = New System.Windows.Forms.TabPage()
        Me.tbKPP = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.tbTYPE = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbKIO = New System.Windows.Forms.TextBox()
        Me.tbPR_REZ = New System.Windows.Forms.TextBox()
        Me.tbLIVE_ADRESS = New System.Windows.Forms.TextBox()
        Me.tbADRESS = New System.Windows.Forms.TextBox()
        Me.tbPLACE_GREG = New System.Windows.Forms.TextBox()
        Me.tbPOST_ADRESS = New System.Windows.Forms.TextBox()
        Me.tbCountry = New System.Windows.Forms.TextBox()
        Me.grbCERTIF = New System.Windows.Forms.GroupBox()
        Me.tbID_KOD_4498U = New System.Windows.Forms.TextBox()
        Me.tbID_DATE = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.tbID_PLACE = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.tbID_SERIA_NUMBER = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.tbName = New System.Windows.Forms.TextBox()
        Me.txtLIVE_ADRESS = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtADRESS = New System.Windows.Forms.Label()
        Me.tbNameCountry = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbINN = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbNAMER_S = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tabBANK = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tbBankRegNumber = New System.Windows.Forms.TextBox()
        Me.tbNAMEB_S = New System.Windows.Forms.TextBox()
        Me.tbBankName = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbBankBIK = New System.Windows.Forms.TextBox()
        Me.tbOKATO = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TTKodUsl = New System.Windows.Forms.ToolTip(Me.components)
        Me.TTBtn = New System.Windows.Forms.ToolTip(Me.components)
        Me.tab4498U_D.SuspendLayout()
        Me.tabVIOLATION.SuspendLayout()
        Me.tbVIOLATION.SuspendLayout()
        Me.gbDocForReference.SuspendLayout()
        Me.TabGrids.SuspendLayout()
        Me.TabOplata.SuspendLayout()
        CType(Me.GridOplata, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSPR_VAL_OPR.SuspendLayout()
        CType(Me.GridVO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSPR_CONFIRM.SuspendLayout()
        CType(Me.GridPD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSPR_RUB.SuspendLayout()
        CType(Me.GridRF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabUK.SuspendLayout()
        CType(Me.GridUK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPS_MOD.SuspendLayout()
        CType(Me.GridMOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbVioletion.SuspendLayout()
        Me.grbResident.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tabResident.SuspendLayout()
        Me.grbCERTIF.SuspendLayout()
        Me.tabBANK.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(619, 618)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 31
        Me.BtnExit.Text = "Закрыть"
        '
        'BtnAdd
        '
        Me.BtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(520, 618)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(93, 23)
        Me.BtnAdd.TabIndex = 30
        Me.BtnAdd.Text = "Добавить"
        '
        'ToolTipKODOP
        '
        Me.ToolTipKODOP.AutoPopDelay = 5000
        Me.ToolTipKODOP.InitialDelay = 500
        Me.ToolTipKODOP.ReshowDelay = 100
        '
        'tab4498U_D
        '
        Me.tab4498U_D.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tab4498U_D.Controls.Add(Me.TabNotVisible)
        Me.tab4498U_D.Controls.Add(Me.tabVIOLATION)
        Me.tab4498U_D.Controls.Add(Me.tabResident)
        Me.tab4498U_D.Controls.Add(Me.tabBANK)
        Me.tab4498U_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tab4498U_D.HotTrack = True
        Me.tab4498U_D.ItemSize = New System.Drawing.Size(600, 32)
        Me.tab4498U_D.Location = New System.Drawing.Point(8, 0)
        Me.tab4498U_D.Multiline = True
        Me.tab4498U_D.Name = "tab4498U_D"
        Me.tab4498U_D.SelectedIndex = 0
        Me.tab4498U_D.ShowToolTips = True
        Me.tab4498U_D.Size = New System.Drawing.Size(704, 612)
        Me.tab4498U_D.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tab4498U_D.TabIndex = 30
        Me.tab4498U_D.TabStop = False
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 36)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(696, 572)
        Me.TabNotVisible.TabIndex = 4
        '
        'tabVIOLATION
        '
        Me.tabVIOLATION.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabVIOLATION.Controls.Add(Me.tbVIOLATION)
        Me.tabVIOLATION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabVIOLATION.Location = New System.Drawing.Point(4, 36)
        Me.tabVIOLATION.Name = "tabVIOLATION"
        Me.tabVIOLATION.Size = New System.Drawing.Size(696, 572)
        Me.tabVIOLATION.TabIndex = 0
        Me.tabVIOLATION.Text = "1. Сведения о нарушении"
        Me.tabVIOLATION.ToolTipText = "Сведения о нарушении"
        '
        'tbVIOLATION
        '
        Me.tbVIOLATION.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbVIOLATION.Controls.Add(Me.gbDocForReference)
        Me.tbVIOLATION.Controls.Add(Me.grbVioletion)
        Me.tbVIOLATION.Controls.Add(Me.grbResident)
        Me.tbVIOLATION.Controls.Add(Me.GroupBox3)
        Me.tbVIOLATION.Location = New System.Drawing.Point(8, 8)
        Me.tbVIOLATION.Name = "tbVIOLATION"
        Me.tbVIOLATION.Size = New System.Drawing.Size(678, 554)
        Me.tbVIOLATION.TabIndex = 0
        Me.tbVIOLATION.TabStop = False
        '
        'gbDocForReference
        '
        Me.gbDocForReference.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDocForReference.Controls.Add(Me.TabGrids)
        Me.gbDocForReference.Controls.Add(Me.Label16)
        Me.gbDocForReference.Controls.Add(Me.cmbDocument)
        Me.gbDocForReference.Enabled = False
        Me.gbDocForReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbDocForReference.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbDocForReference.Location = New System.Drawing.Point(8, 63)
        Me.gbDocForReference.Name = "gbDocForReference"
        Me.gbDocForReference.Size = New System.Drawing.Size(664, 264)
        Me.gbDocForReference.TabIndex = 3
        Me.gbDocForReference.TabStop = False
        Me.gbDocForReference.Text = "Ссылка на первичный документ"
        '
        'TabGrids
        '
        Me.TabGrids.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabGrids.Controls.Add(Me.Tabold)
        Me.TabGrids.Controls.Add(Me.TabOplata)
        Me.TabGrids.Controls.Add(Me.TabSPR_VAL_OPR)
        Me.TabGrids.Controls.Add(Me.TabSPR_CONFIRM)
        Me.TabGrids.Controls.Add(Me.TabSPR_RUB)
        Me.TabGrids.Controls.Add(Me.TabUK)
        Me.TabGrids.Controls.Add(Me.TabPS_MOD)
        Me.TabGrids.Location = New System.Drawing.Point(8, 42)
        Me.TabGrids.Name = "TabGrids"
        Me.TabGrids.SelectedIndex = 0
        Me.TabGrids.Size = New System.Drawing.Size(656, 216)
        Me.TabGrids.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabGrids.TabIndex = 70
        Me.TabGrids.Visible = False
        '
        'Tabold
        '
        Me.Tabold.Location = New System.Drawing.Point(4, 22)
        Me.Tabold.Name = "Tabold"
        Me.Tabold.Padding = New System.Windows.Forms.Padding(3)
        Me.Tabold.Size = New System.Drawing.Size(648, 190)
        Me.Tabold.TabIndex = 0
        Me.Tabold.UseVisualStyleBackColor = True
        '
        'TabOplata
        '
        Me.TabOplata.Controls.Add(Me.GridOplata)
        Me.TabOplata.Location = New System.Drawing.Point(4, 22)
        Me.TabOplata.Name = "TabOplata"
        Me.TabOplata.Padding = New System.Windows.Forms.Padding(3)
        Me.TabOplata.Size = New System.Drawing.Size(648, 190)
        Me.TabOplata.TabIndex = 1
        Me.TabOplata.Text = "Платежи"
        Me.TabOplata.UseVisualStyleBackColor = True
        '
        'GridOplata
        '
        Me.GridOplata.AllowUserToAddRows = False
        Me.GridOplata.AllowUserToDeleteRows = False
        Me.GridOplata.AllowUserToOrderColumns = True
        Me.GridOplata.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridOplata.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridOplata.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridOplata.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridOplata.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridOplata.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridOplata.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridOplata.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.OPL_ID, Me.NPP, Me.DIRECTION, Me.D_REFER, Me.N_REFER, Me.KODOP, Me.VALP, Me.SUMP, Me.VALK, Me.SUMK, Me.N_PS, Me.PRIZ_OUT, Me.D_PLAT, Me.D_SPR_PRED, Me.PS_ID, Me.N_KONTR_PS_DOG, Me.D_KONTR_PS_DOG, Me.N_KONTR, Me.D_KONTR, Me.DOG_ID, Me.DOG_NPP, Me.DOG_ID_PS, Me.DOG_NPP_PS})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridOplata.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridOplata.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOplata.Legend = Nothing
        Me.GridOplata.Location = New System.Drawing.Point(3, 3)
        Me.GridOplata.Name = "GridOplata"
        Me.GridOplata.ReadOnly = True
        Me.GridOplata.RowHeadersVisible = False
        Me.GridOplata.RowHeadersWidth = 45
        Me.GridOplata.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridOplata.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridOplata.RowTemplate.Height = 19
        Me.GridOplata.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridOplata.Size = New System.Drawing.Size(642, 184)
        Me.GridOplata.TabIndex = 3
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'OPL_ID
        '
        Me.OPL_ID.AllowUserToSee = False
        Me.OPL_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_ID.DataPropertyName = "OPL_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.OPL_ID.HeaderText = "OPL_ID"
        Me.OPL_ID.IsPrimaryKey = True
        Me.OPL_ID.Name = "OPL_ID"
        Me.OPL_ID.ReadOnly = True
        Me.OPL_ID.Visible = False
        '
        'NPP
        '
        Me.NPP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle7
        Me.NPP.HeaderText = "№ п/п"
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        Me.NPP.Width = 49
        '
        'DIRECTION
        '
        Me.DIRECTION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.DefaultCellStyle = DataGridViewCellStyle8
        Me.DIRECTION.HeaderText = "Направление платежа"
        Me.DIRECTION.Name = "DIRECTION"
        Me.DIRECTION.ReadOnly = True
        Me.DIRECTION.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DIRECTION.Width = 84
        '
        'D_REFER
        '
        Me.D_REFER.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_REFER.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "dd.MM.yyyy"
        Me.D_REFER.DefaultCellStyle = DataGridViewCellStyle9
        Me.D_REFER.HeaderText = "Дата платежа"
        Me.D_REFER.Name = "D_REFER"
        Me.D_REFER.ReadOnly = True
        Me.D_REFER.Width = 72
        '
        'N_REFER
        '
        Me.N_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_REFER.DataPropertyName = "N_REFER"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_REFER.DefaultCellStyle = DataGridViewCellStyle10
        Me.N_REFER.HeaderText = "Номер референса"
        Me.N_REFER.Name = "N_REFER"
        Me.N_REFER.ReadOnly = True
        Me.N_REFER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_REFER.Width = 120
        '
        'KODOP
        '
        Me.KODOP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.DefaultCellStyle = DataGridViewCellStyle11
        Me.KODOP.HeaderText = "Код вида ВО"
        Me.KODOP.Name = "KODOP"
        Me.KODOP.ReadOnly = True
        Me.KODOP.Width = 66
        '
        'VALP
        '
        Me.VALP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle12
        Me.VALP.HeaderText = "Код валюты платежа"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 68
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle13
        Me.SUMP.HeaderText = "Сумма платежа"
        Me.SUMP.Name = "SUMP"
        Me.SUMP.ReadOnly = True
        '
        'VALK
        '
        Me.VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle14
        Me.VALK.HeaderText = "Код валюты контракта"
        Me.VALK.Name = "VALK"
        Me.VALK.ReadOnly = True
        Me.VALK.Width = 77
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle15
        Me.SUMK.HeaderText = "Сумма в валюте контракта "
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        '
        'N_PS
        '
        Me.N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle16
        Me.N_PS.HeaderText = "УНК"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_PS.Width = 143
        '
        'PRIZ_OUT
        '
        Me.PRIZ_OUT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_OUT.DataPropertyName = "PRIZ_OUT"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.NullValue = Nothing
        Me.PRIZ_OUT.DefaultCellStyle = DataGridViewCellStyle17
        Me.PRIZ_OUT.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.PRIZ_OUT.HeaderText = "Проведение расчётов через иностранные банки"
        Me.PRIZ_OUT.Image = My.Resources.Resources.img_Check_16x16
        Me.PRIZ_OUT.MinimumWidth = 25
        Me.PRIZ_OUT.Name = "PRIZ_OUT"
        Me.PRIZ_OUT.ReadOnly = True
        Me.PRIZ_OUT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PRIZ_OUT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PRIZ_OUT.Width = 113
        '
        'D_PLAT
        '
        Me.D_PLAT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PLAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PLAT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PLAT.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.D_PLAT.DataPropertyName = "D_PLAT"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "dd.MM.yyyy"
        Me.D_PLAT.DefaultCellStyle = DataGridViewCellStyle18
        Me.D_PLAT.HeaderText = "Дата платёжного поручения"
        Me.D_PLAT.Name = "D_PLAT"
        Me.D_PLAT.ReadOnly = True
        Me.D_PLAT.Width = 83
        '
        'D_SPR_PRED
        '
        Me.D_SPR_PRED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_SPR_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_SPR_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_SPR_PRED.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.D_SPR_PRED.DataPropertyName = "D_SPR_PRED"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "dd.MM.yyyy"
        Me.D_SPR_PRED.DefaultCellStyle = DataGridViewCellStyle19
        Me.D_SPR_PRED.HeaderText = "Дата представления справки"
        Me.D_SPR_PRED.Name = "D_SPR_PRED"
        Me.D_SPR_PRED.ReadOnly = True
        Me.D_SPR_PRED.ToolTipText = "Дата представления справки, связанной с проведением операции"
        '
        'PS_ID
        '
        Me.PS_ID.AllowUserToSee = False
        Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle20
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        '
        'N_KONTR_PS_DOG
        '
        Me.N_KONTR_PS_DOG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR_PS_DOG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR_PS_DOG.DataPropertyName = "N_KONTR_PS_DOG"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR_PS_DOG.DefaultCellStyle = DataGridViewCellStyle21
        Me.N_KONTR_PS_DOG.HeaderText = "Номер контракта (договора) "
        Me.N_KONTR_PS_DOG.Name = "N_KONTR_PS_DOG"
        Me.N_KONTR_PS_DOG.ReadOnly = True
        Me.N_KONTR_PS_DOG.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_KONTR_PS_DOG.Width = 130
        '
        'D_KONTR_PS_DOG
        '
        Me.D_KONTR_PS_DOG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_KONTR_PS_DOG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_KONTR_PS_DOG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_KONTR_PS_DOG.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.D_KONTR_PS_DOG.DataPropertyName = "D_KONTR_PS_DOG"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.Format = "dd.MM.yyyy"
        Me.D_KONTR_PS_DOG.DefaultCellStyle = DataGridViewCellStyle22
        Me.D_KONTR_PS_DOG.HeaderText = "Дата контракта (договора)"
        Me.D_KONTR_PS_DOG.Name = "D_KONTR_PS_DOG"
        Me.D_KONTR_PS_DOG.ReadOnly = True
        Me.D_KONTR_PS_DOG.Width = 115
        '
        'N_KONTR
        '
        Me.N_KONTR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle23
        Me.N_KONTR.HeaderText = "Номер иного документа"
        Me.N_KONTR.Name = "N_KONTR"
        Me.N_KONTR.ReadOnly = True
        '
        'D_KONTR
        '
        Me.D_KONTR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_KONTR.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle24
        Me.D_KONTR.HeaderText = "Дата иного документа"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        Me.D_KONTR.Width = 82
        '
        'DOG_ID
        '
        Me.DOG_ID.AllowUserToSee = False
        Me.DOG_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_ID.DataPropertyName = "DOG_ID"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID.DefaultCellStyle = DataGridViewCellStyle25
        Me.DOG_ID.HeaderText = "DOG_ID"
        Me.DOG_ID.Name = "DOG_ID"
        Me.DOG_ID.ReadOnly = True
        Me.DOG_ID.Visible = False
        '
        'DOG_NPP
        '
        Me.DOG_NPP.AllowUserToSee = False
        Me.DOG_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_NPP.DataPropertyName = "DOG_NPP"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_NPP.DefaultCellStyle = DataGridViewCellStyle26
        Me.DOG_NPP.HeaderText = "DOG_NPP"
        Me.DOG_NPP.Name = "DOG_NPP"
        Me.DOG_NPP.ReadOnly = True
        Me.DOG_NPP.Visible = False
        '
        'DOG_ID_PS
        '
        Me.DOG_ID_PS.AllowUserToSee = False
        Me.DOG_ID_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_ID_PS.DataPropertyName = "DOG_ID_PS"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID_PS.DefaultCellStyle = DataGridViewCellStyle27
        Me.DOG_ID_PS.HeaderText = "DOG_ID_PS"
        Me.DOG_ID_PS.Name = "DOG_ID_PS"
        Me.DOG_ID_PS.ReadOnly = True
        Me.DOG_ID_PS.Visible = False
        '
        'DOG_NPP_PS
        '
        Me.DOG_NPP_PS.AllowUserToSee = False
        Me.DOG_NPP_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_NPP_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_NPP_PS.DataPropertyName = "DOG_NPP_PS"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_NPP_PS.DefaultCellStyle = DataGridViewCellStyle28
        Me.DOG_NPP_PS.HeaderText = "DOG_NPP_PS"
        Me.DOG_NPP_PS.Name = "DOG_NPP_PS"
        Me.DOG_NPP_PS.ReadOnly = True
        Me.DOG_NPP_PS.Visible = False
        '
        'TabSPR_VAL_OPR
        '
        Me.TabSPR_VAL_OPR.Controls.Add(Me.GridVO)
        Me.TabSPR_VAL_OPR.Location = New System.Drawing.Point(4, 22)
        Me.TabSPR_VAL_OPR.Name = "TabSPR_VAL_OPR"
        Me.TabSPR_VAL_OPR.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSPR_VAL_OPR.Size = New System.Drawing.Size(648, 190)
        Me.TabSPR_VAL_OPR.TabIndex = 2
        Me.TabSPR_VAL_OPR.Text = "СВО"
        Me.TabSPR_VAL_OPR.UseVisualStyleBackColor = True
        '
        'GridVO
        '
        Me.GridVO.AllowUserToAddRows = False
        Me.GridVO.AllowUserToDeleteRows = False
        Me.GridVO.AllowUserToOrderColumns = True
        Me.GridVO.AllowUserToResizeRows = False
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.LightGray
        Me.GridVO.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle29
        Me.GridVO.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridVO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridVO.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridVO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.GridVO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridVO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.VO_ID, Me.VO_PS_ID, Me.VO_SPR_ID, Me.VO_NPP, Me.VO_D_PRED, Me.VO_N_UVED, Me.VO_D_SPR, Me.VO_DIRECTION, Me.VO_KODOP, Me.VO_VALP, Me.VO_SUMP, Me.VO_VALK, Me.VO_SUMK, Me.VO_N_PS, Me.VO_D_PRED_BANK})
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridVO.DefaultCellStyle = DataGridViewCellStyle31
        Me.GridVO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVO.Legend = Nothing
        Me.GridVO.Location = New System.Drawing.Point(3, 3)
        Me.GridVO.Name = "GridVO"
        Me.GridVO.ReadOnly = True
        Me.GridVO.RowHeadersVisible = False
        Me.GridVO.RowHeadersWidth = 45
        Me.GridVO.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridVO.RowsDefaultCellStyle = DataGridViewCellStyle32
        Me.GridVO.RowTemplate.Height = 19
        Me.GridVO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridVO.Size = New System.Drawing.Size(642, 184)
        Me.GridVO.TabIndex = 3
        '
        'VO_ID
        '
        Me.VO_ID.AllowUserToSee = False
        Me.VO_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_ID.DataPropertyName = "VO_ID"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_ID.DefaultCellStyle = DataGridViewCellStyle33
        Me.VO_ID.HeaderText = "VO_ID"
        Me.VO_ID.IsPrimaryKey = True
        Me.VO_ID.Name = "VO_ID"
        Me.VO_ID.ReadOnly = True
        Me.VO_ID.Visible = False
        Me.VO_ID.Width = 60
        '
        'VO_PS_ID
        '
        Me.VO_PS_ID.AllowUserToSee = False
        Me.VO_PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_PS_ID.DefaultCellStyle = DataGridViewCellStyle34
        Me.VO_PS_ID.HeaderText = "PS_ID"
        Me.VO_PS_ID.Name = "VO_PS_ID"
        Me.VO_PS_ID.ReadOnly = True
        Me.VO_PS_ID.Visible = False
        '
        'VO_SPR_ID
        '
        Me.VO_SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_SPR_ID.DefaultCellStyle = DataGridViewCellStyle35
        Me.VO_SPR_ID.HeaderText = "№ справки"
        Me.VO_SPR_ID.Name = "VO_SPR_ID"
        Me.VO_SPR_ID.ReadOnly = True
        '
        'VO_NPP
        '
        Me.VO_NPP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VO_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_NPP.DefaultCellStyle = DataGridViewCellStyle36
        Me.VO_NPP.HeaderText = "№ строки в справке"
        Me.VO_NPP.Name = "VO_NPP"
        Me.VO_NPP.ReadOnly = True
        Me.VO_NPP.Width = 60
        '
        'VO_D_PRED
        '
        Me.VO_D_PRED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VO_D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_D_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_D_PRED.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.VO_D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.Format = "dd.MM.yyyy"
        DataGridViewCellStyle37.NullValue = Nothing
        Me.VO_D_PRED.DefaultCellStyle = DataGridViewCellStyle37
        Me.VO_D_PRED.HeaderText = "Дата справки"
        Me.VO_D_PRED.Name = "VO_D_PRED"
        Me.VO_D_PRED.ReadOnly = True
        Me.VO_D_PRED.Width = 80
        '
        'VO_N_UVED
        '
        Me.VO_N_UVED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.VO_N_UVED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_N_UVED.DataPropertyName = "N_UVED"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.VO_N_UVED.DefaultCellStyle = DataGridViewCellStyle38
        Me.VO_N_UVED.HeaderText = "Номер уведомления (расчётного документа)"
        Me.VO_N_UVED.Name = "VO_N_UVED"
        Me.VO_N_UVED.ReadOnly = True
        Me.VO_N_UVED.Width = 150
        '
        'VO_D_SPR
        '
        Me.VO_D_SPR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VO_D_SPR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_D_SPR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_D_SPR.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.VO_D_SPR.DataPropertyName = "D_SPR"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.Format = "dd.MM.yyyy"
        Me.VO_D_SPR.DefaultCellStyle = DataGridViewCellStyle39
        Me.VO_D_SPR.HeaderText = "Дата"
        Me.VO_D_SPR.Name = "VO_D_SPR"
        Me.VO_D_SPR.ReadOnly = True
        Me.VO_D_SPR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VO_D_SPR.Width = 80
        '
        'VO_DIRECTION
        '
        Me.VO_DIRECTION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VO_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_DIRECTION.DefaultCellStyle = DataGridViewCellStyle40
        Me.VO_DIRECTION.HeaderText = "Направление платежа"
        Me.VO_DIRECTION.Name = "VO_DIRECTION"
        Me.VO_DIRECTION.ReadOnly = True
        Me.VO_DIRECTION.Width = 85
        '
        'VO_KODOP
        '
        Me.VO_KODOP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VO_KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_KODOP.DefaultCellStyle = DataGridViewCellStyle41
        Me.VO_KODOP.HeaderText = "Код вида операции"
        Me.VO_KODOP.Name = "VO_KODOP"
        Me.VO_KODOP.ReadOnly = True
        Me.VO_KODOP.Width = 75
        '
        'VO_VALP
        '
        Me.VO_VALP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VO_VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_VALP.DefaultCellStyle = DataGridViewCellStyle42
        Me.VO_VALP.HeaderText = "Код валюты операции"
        Me.VO_VALP.Name = "VO_VALP"
        Me.VO_VALP.ReadOnly = True
        Me.VO_VALP.Width = 72
        '
        'VO_SUMP
        '
        Me.VO_SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VO_SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_SUMP.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.VO_SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle43.Format = "N2"
        Me.VO_SUMP.DefaultCellStyle = DataGridViewCellStyle43
        Me.VO_SUMP.HeaderText = "Сумма операции"
        Me.VO_SUMP.Name = "VO_SUMP"
        Me.VO_SUMP.ReadOnly = True
        Me.VO_SUMP.Width = 80
        '
        'VO_VALK
        '
        Me.VO_VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VO_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_VALK.DefaultCellStyle = DataGridViewCellStyle44
        Me.VO_VALK.HeaderText = "Код валюты контракта (договора)" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.VO_VALK.Name = "VO_VALK"
        Me.VO_VALK.ReadOnly = True
        Me.VO_VALK.Width = 97
        '
        'VO_SUMK
        '
        Me.VO_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VO_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_SUMK.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.VO_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle45.Format = "N2"
        Me.VO_SUMK.DefaultCellStyle = DataGridViewCellStyle45
        Me.VO_SUMK.HeaderText = "Сумма операции в валюте контракта (договора)"
        Me.VO_SUMK.Name = "VO_SUMK"
        Me.VO_SUMK.ReadOnly = True
        Me.VO_SUMK.Width = 133
        '
        'VO_N_PS
        '
        Me.VO_N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VO_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_N_PS.DefaultCellStyle = DataGridViewCellStyle46
        Me.VO_N_PS.HeaderText = "УНК"
        Me.VO_N_PS.Name = "VO_N_PS"
        Me.VO_N_PS.ReadOnly = True
        Me.VO_N_PS.Width = 150
        '
        'VO_D_PRED_BANK
        '
        Me.VO_D_PRED_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_D_PRED_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_D_PRED_BANK.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.VO_D_PRED_BANK.DataPropertyName = "D_PRED_BANK"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle47.Format = "dd.MM.yyyy"
        Me.VO_D_PRED_BANK.DefaultCellStyle = DataGridViewCellStyle47
        Me.VO_D_PRED_BANK.HeaderText = "Дата представления справки в Банк"
        Me.VO_D_PRED_BANK.Name = "VO_D_PRED_BANK"
        Me.VO_D_PRED_BANK.ReadOnly = True
        Me.VO_D_PRED_BANK.Width = 95
        '
        'TabSPR_CONFIRM
        '
        Me.TabSPR_CONFIRM.Controls.Add(Me.GridPD)
        Me.TabSPR_CONFIRM.Location = New System.Drawing.Point(4, 22)
        Me.TabSPR_CONFIRM.Name = "TabSPR_CONFIRM"
        Me.TabSPR_CONFIRM.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSPR_CONFIRM.Size = New System.Drawing.Size(648, 190)
        Me.TabSPR_CONFIRM.TabIndex = 3
        Me.TabSPR_CONFIRM.Text = "СПД"
        Me.TabSPR_CONFIRM.UseVisualStyleBackColor = True
        '
        'GridPD
        '
        Me.GridPD.AllowUserToAddRows = False
        Me.GridPD.AllowUserToDeleteRows = False
        Me.GridPD.AllowUserToOrderColumns = True
        Me.GridPD.AllowUserToResizeRows = False
        DataGridViewCellStyle48.BackColor = System.Drawing.Color.LightGray
        Me.GridPD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle48
        Me.GridPD.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridPD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridPD.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle49.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle49.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle49.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridPD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle49
        Me.GridPD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridPD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PD_ID, Me.GridViewTextBoxColumn2, Me.PD_SPR_ID, Me.PD_NPP, Me.PD_D_PRED, Me.PD_KODD, Me.PD_D_DOC, Me.PD_VALP, Me.PD_SUMP, Me.PD_VALK, Me.PD_SUMK, Me.PD_N_PS, Me.PD_D_PRED_BANK})
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle50.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridPD.DefaultCellStyle = DataGridViewCellStyle50
        Me.GridPD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPD.Legend = Nothing
        Me.GridPD.Location = New System.Drawing.Point(3, 3)
        Me.GridPD.Name = "GridPD"
        Me.GridPD.ReadOnly = True
        Me.GridPD.RowHeadersVisible = False
        Me.GridPD.RowHeadersWidth = 45
        Me.GridPD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle51.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridPD.RowsDefaultCellStyle = DataGridViewCellStyle51
        Me.GridPD.RowTemplate.Height = 19
        Me.GridPD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridPD.Size = New System.Drawing.Size(642, 184)
        Me.GridPD.TabIndex = 4
        '
        'PD_ID
        '
        Me.PD_ID.AllowUserToSee = False
        Me.PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.DefaultCellStyle = DataGridViewCellStyle52
        Me.PD_ID.HeaderText = "PD_ID"
        Me.PD_ID.IsPrimaryKey = True
        Me.PD_ID.Name = "PD_ID"
        Me.PD_ID.ReadOnly = True
        Me.PD_ID.Visible = False
        Me.PD_ID.Width = 60
        '
        'GridViewTextBoxColumn2
        '
        Me.GridViewTextBoxColumn2.AllowUserToSee = False
        Me.GridViewTextBoxColumn2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn2.DataPropertyName = "PS_ID"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle53
        Me.GridViewTextBoxColumn2.HeaderText = "PS_ID"
        Me.GridViewTextBoxColumn2.Name = "GridViewTextBoxColumn2"
        Me.GridViewTextBoxColumn2.ReadOnly = True
        Me.GridViewTextBoxColumn2.Visible = False
        '
        'PD_SPR_ID
        '
        Me.PD_SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_SPR_ID.DefaultCellStyle = DataGridViewCellStyle54
        Me.PD_SPR_ID.HeaderText = "№ справки"
        Me.PD_SPR_ID.Name = "PD_SPR_ID"
        Me.PD_SPR_ID.ReadOnly = True
        '
        'PD_NPP
        '
        Me.PD_NPP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_NPP.DefaultCellStyle = DataGridViewCellStyle55
        Me.PD_NPP.HeaderText = "№ строки в справке"
        Me.PD_NPP.Name = "PD_NPP"
        Me.PD_NPP.ReadOnly = True
        Me.PD_NPP.Width = 60
        '
        'PD_D_PRED
        '
        Me.PD_D_PRED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_D_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_D_PRED.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.PD_D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle56.Format = "dd.MM.yyyy"
        DataGridViewCellStyle56.NullValue = Nothing
        Me.PD_D_PRED.DefaultCellStyle = DataGridViewCellStyle56
        Me.PD_D_PRED.HeaderText = "Дата справки"
        Me.PD_D_PRED.Name = "PD_D_PRED"
        Me.PD_D_PRED.ReadOnly = True
        Me.PD_D_PRED.Width = 80
        '
        'PD_KODD
        '
        Me.PD_KODD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_KODD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_KODD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_KODD.DataPropertyName = "KODD"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_KODD.DefaultCellStyle = DataGridViewCellStyle57
        Me.PD_KODD.HeaderText = "Код вида документа"
        Me.PD_KODD.Name = "PD_KODD"
        Me.PD_KODD.ReadOnly = True
        Me.PD_KODD.Width = 75
        '
        'PD_D_DOC
        '
        Me.PD_D_DOC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_D_DOC.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.PD_D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle58.Format = "dd.MM.yyyy"
        Me.PD_D_DOC.DefaultCellStyle = DataGridViewCellStyle58
        Me.PD_D_DOC.HeaderText = "Дата"
        Me.PD_D_DOC.Name = "PD_D_DOC"
        Me.PD_D_DOC.ReadOnly = True
        Me.PD_D_DOC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PD_D_DOC.Width = 80
        '
        'PD_VALP
        '
        Me.PD_VALP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_VALP.DefaultCellStyle = DataGridViewCellStyle59
        Me.PD_VALP.HeaderText = "Валюта документа"
        Me.PD_VALP.Name = "PD_VALP"
        Me.PD_VALP.ReadOnly = True
        Me.PD_VALP.Width = 72
        '
        'PD_SUMP
        '
        Me.PD_SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PD_SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_SUMP.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.PD_SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle60.Format = "N2"
        Me.PD_SUMP.DefaultCellStyle = DataGridViewCellStyle60
        Me.PD_SUMP.HeaderText = "Сумма документа"
        Me.PD_SUMP.Name = "PD_SUMP"
        Me.PD_SUMP.ReadOnly = True
        Me.PD_SUMP.Width = 80
        '
        'PD_VALK
        '
        Me.PD_VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_VALK.DefaultCellStyle = DataGridViewCellStyle61
        Me.PD_VALK.HeaderText = "Код валюты контракта (договора)" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.PD_VALK.Name = "PD_VALK"
        Me.PD_VALK.ReadOnly = True
        Me.PD_VALK.Width = 97
        '
        'PD_SUMK
        '
        Me.PD_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PD_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_SUMK.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.PD_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle62.Format = "N2"
        Me.PD_SUMK.DefaultCellStyle = DataGridViewCellStyle62
        Me.PD_SUMK.HeaderText = "Сумма операции в валюте контракта (договора)"
        Me.PD_SUMK.Name = "PD_SUMK"
        Me.PD_SUMK.ReadOnly = True
        Me.PD_SUMK.Width = 133
        '
        'PD_N_PS
        '
        Me.PD_N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_N_PS.DefaultCellStyle = DataGridViewCellStyle63
        Me.PD_N_PS.HeaderText = "УНК"
        Me.PD_N_PS.Name = "PD_N_PS"
        Me.PD_N_PS.ReadOnly = True
        Me.PD_N_PS.Width = 150
        '
        'PD_D_PRED_BANK
        '
        Me.PD_D_PRED_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_D_PRED_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_D_PRED_BANK.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.PD_D_PRED_BANK.DataPropertyName = "D_PRED_BANK"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle64.Format = "dd.MM.yyyy"
        Me.PD_D_PRED_BANK.DefaultCellStyle = DataGridViewCellStyle64
        Me.PD_D_PRED_BANK.HeaderText = "Дата представления справки в Банк"
        Me.PD_D_PRED_BANK.Name = "PD_D_PRED_BANK"
        Me.PD_D_PRED_BANK.ReadOnly = True
        Me.PD_D_PRED_BANK.Width = 95
        '
        'TabSPR_RUB
        '
        Me.TabSPR_RUB.Controls.Add(Me.GridRF)
        Me.TabSPR_RUB.Location = New System.Drawing.Point(4, 22)
        Me.TabSPR_RUB.Name = "TabSPR_RUB"
        Me.TabSPR_RUB.Size = New System.Drawing.Size(648, 190)
        Me.TabSPR_RUB.TabIndex = 4
        Me.TabSPR_RUB.Text = "СПВРФ"
        Me.TabSPR_RUB.UseVisualStyleBackColor = True
        '
        'GridRF
        '
        Me.GridRF.AllowUserToAddRows = False
        Me.GridRF.AllowUserToDeleteRows = False
        Me.GridRF.AllowUserToOrderColumns = True
        Me.GridRF.AllowUserToResizeRows = False
        DataGridViewCellStyle65.BackColor = System.Drawing.Color.LightGray
        Me.GridRF.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle65
        Me.GridRF.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridRF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridRF.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle66.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle66.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle66.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle66.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle66.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridRF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle66
        Me.GridRF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridRF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RF_PS_ID, Me.RF_SPR_ID, Me.RF_NPP, Me.RF_D_ZACH, Me.RF_KODOP, Me.RF_SUM_RUB, Me.RF_VALK, Me.RF_SUM_VALK, Me.RF_N_PS, Me.RF_D_PRED_BANK})
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle67.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle67.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle67.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle67.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridRF.DefaultCellStyle = DataGridViewCellStyle67
        Me.GridRF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRF.Legend = Nothing
        Me.GridRF.Location = New System.Drawing.Point(0, 0)
        Me.GridRF.Name = "GridRF"
        Me.GridRF.ReadOnly = True
        Me.GridRF.RowHeadersVisible = False
        Me.GridRF.RowHeadersWidth = 45
        Me.GridRF.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle68.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridRF.RowsDefaultCellStyle = DataGridViewCellStyle68
        Me.GridRF.RowTemplate.Height = 19
        Me.GridRF.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridRF.Size = New System.Drawing.Size(648, 190)
        Me.GridRF.TabIndex = 4
        '
        'RF_PS_ID
        '
        Me.RF_PS_ID.AllowUserToSee = False
        Me.RF_PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RF_PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RF_PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RF_PS_ID.DefaultCellStyle = DataGridViewCellStyle69
        Me.RF_PS_ID.HeaderText = "PS_ID"
        Me.RF_PS_ID.Name = "RF_PS_ID"
        Me.RF_PS_ID.ReadOnly = True
        Me.RF_PS_ID.Visible = False
        '
        'RF_SPR_ID
        '
        Me.RF_SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RF_SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RF_SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RF_SPR_ID.DefaultCellStyle = DataGridViewCellStyle70
        Me.RF_SPR_ID.HeaderText = "№ справки"
        Me.RF_SPR_ID.IsPrimaryKey = True
        Me.RF_SPR_ID.Name = "RF_SPR_ID"
        Me.RF_SPR_ID.ReadOnly = True
        '
        'RF_NPP
        '
        Me.RF_NPP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RF_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RF_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RF_NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RF_NPP.DefaultCellStyle = DataGridViewCellStyle71
        Me.RF_NPP.HeaderText = "№ строки в справке"
        Me.RF_NPP.IsPrimaryKey = True
        Me.RF_NPP.Name = "RF_NPP"
        Me.RF_NPP.ReadOnly = True
        Me.RF_NPP.Width = 60
        '
        'RF_D_ZACH
        '
        Me.RF_D_ZACH.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RF_D_ZACH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RF_D_ZACH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RF_D_ZACH.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.RF_D_ZACH.DataPropertyName = "D_ZACH"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle72.Format = "dd.MM.yyyy"
        DataGridViewCellStyle72.NullValue = Nothing
        Me.RF_D_ZACH.DefaultCellStyle = DataGridViewCellStyle72
        Me.RF_D_ZACH.HeaderText = "Дата зачисления"
        Me.RF_D_ZACH.Name = "RF_D_ZACH"
        Me.RF_D_ZACH.ReadOnly = True
        Me.RF_D_ZACH.Width = 80
        '
        'RF_KODOP
        '
        Me.RF_KODOP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RF_KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RF_KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RF_KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RF_KODOP.DefaultCellStyle = DataGridViewCellStyle73
        Me.RF_KODOP.HeaderText = "Код вида операции"
        Me.RF_KODOP.Name = "RF_KODOP"
        Me.RF_KODOP.ReadOnly = True
        Me.RF_KODOP.Width = 75
        '
        'RF_SUM_RUB
        '
        Me.RF_SUM_RUB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.RF_SUM_RUB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RF_SUM_RUB.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.RF_SUM_RUB.DataPropertyName = "SUM_RUB"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle74.Format = "N2"
        Me.RF_SUM_RUB.DefaultCellStyle = DataGridViewCellStyle74
        Me.RF_SUM_RUB.HeaderText = "Сумма платежа в рублях"
        Me.RF_SUM_RUB.Name = "RF_SUM_RUB"
        Me.RF_SUM_RUB.ReadOnly = True
        Me.RF_SUM_RUB.Width = 80
        '
        'RF_VALK
        '
        Me.RF_VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RF_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RF_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RF_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RF_VALK.DefaultCellStyle = DataGridViewCellStyle75
        Me.RF_VALK.HeaderText = "Код валюты контракта (договора)" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.RF_VALK.Name = "RF_VALK"
        Me.RF_VALK.ReadOnly = True
        Me.RF_VALK.Width = 97
        '
        'RF_SUM_VALK
        '
        Me.RF_SUM_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.RF_SUM_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RF_SUM_VALK.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.RF_SUM_VALK.DataPropertyName = "SUM_VALK"
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle76.Format = "N2"
        Me.RF_SUM_VALK.DefaultCellStyle = DataGridViewCellStyle76
        Me.RF_SUM_VALK.HeaderText = "Сумма операции в валюте контракта (договора)"
        Me.RF_SUM_VALK.Name = "RF_SUM_VALK"
        Me.RF_SUM_VALK.ReadOnly = True
        Me.RF_SUM_VALK.Width = 133
        '
        'RF_N_PS
        '
        Me.RF_N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RF_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RF_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RF_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RF_N_PS.DefaultCellStyle = DataGridViewCellStyle77
        Me.RF_N_PS.HeaderText = "УНК"
        Me.RF_N_PS.Name = "RF_N_PS"
        Me.RF_N_PS.ReadOnly = True
        Me.RF_N_PS.Width = 150
        '
        'RF_D_PRED_BANK
        '
        Me.RF_D_PRED_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RF_D_PRED_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RF_D_PRED_BANK.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.RF_D_PRED_BANK.DataPropertyName = "D_PRED_BANK"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle78.Format = "dd.MM.yyyy"
        Me.RF_D_PRED_BANK.DefaultCellStyle = DataGridViewCellStyle78
        Me.RF_D_PRED_BANK.HeaderText = "Дата представления справки в Банк"
        Me.RF_D_PRED_BANK.Name = "RF_D_PRED_BANK"
        Me.RF_D_PRED_BANK.ReadOnly = True
        Me.RF_D_PRED_BANK.Width = 95
        '
        'TabUK
        '
        Me.TabUK.Controls.Add(Me.GridUK)
        Me.TabUK.Location = New System.Drawing.Point(4, 22)
        Me.TabUK.Name = "TabUK"
        Me.TabUK.Padding = New System.Windows.Forms.Padding(3)
        Me.TabUK.Size = New System.Drawing.Size(648, 190)
        Me.TabUK.TabIndex = 5
        Me.TabUK.Text = "УК"
        Me.TabUK.UseVisualStyleBackColor = True
        '
        'GridUK
        '
        Me.GridUK.AllowUserToAddRows = False
        Me.GridUK.AllowUserToDeleteRows = False
        Me.GridUK.AllowUserToOrderColumns = True
        Me.GridUK.AllowUserToResizeRows = False
        DataGridViewCellStyle79.BackColor = System.Drawing.Color.LightGray
        Me.GridUK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle79
        Me.GridUK.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridUK.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridUK.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle80.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle80.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle80.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle80.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle80.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridUK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle80
        Me.GridUK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridUK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UK_PS_ID, Me.UK_N_PS, Me.UK_D_PS, Me.UK_N_KONTR, Me.UK_D_KONTR, Me.UK_KVALK, Me.UK_SUMK, Me.UK_D_END, Me.UK_D_CLOSE})
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle81.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle81.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle81.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle81.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridUK.DefaultCellStyle = DataGridViewCellStyle81
        Me.GridUK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridUK.Legend = Nothing
        Me.GridUK.Location = New System.Drawing.Point(3, 3)
        Me.GridUK.Name = "GridUK"
        Me.GridUK.ReadOnly = True
        Me.GridUK.RowHeadersVisible = False
        Me.GridUK.RowHeadersWidth = 45
        Me.GridUK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle82.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridUK.RowsDefaultCellStyle = DataGridViewCellStyle82
        Me.GridUK.RowTemplate.Height = 19
        Me.GridUK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridUK.Size = New System.Drawing.Size(642, 184)
        Me.GridUK.TabIndex = 4
        '
        'UK_PS_ID
        '
        Me.UK_PS_ID.AllowUserToSee = False
        Me.UK_PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UK_PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UK_PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UK_PS_ID.DefaultCellStyle = DataGridViewCellStyle83
        Me.UK_PS_ID.HeaderText = "PS_ID"
        Me.UK_PS_ID.IsPrimaryKey = True
        Me.UK_PS_ID.Name = "UK_PS_ID"
        Me.UK_PS_ID.ReadOnly = True
        Me.UK_PS_ID.Visible = False
        '
        'UK_N_PS
        '
        Me.UK_N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UK_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UK_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UK_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UK_N_PS.DefaultCellStyle = DataGridViewCellStyle84
        Me.UK_N_PS.HeaderText = "УНК"
        Me.UK_N_PS.Name = "UK_N_PS"
        Me.UK_N_PS.ReadOnly = True
        Me.UK_N_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UK_N_PS.Width = 143
        '
        'UK_D_PS
        '
        Me.UK_D_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UK_D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UK_D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UK_D_PS.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.UK_D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle85.Format = "dd.MM.yyyy"
        Me.UK_D_PS.DefaultCellStyle = DataGridViewCellStyle85
        Me.UK_D_PS.HeaderText = "Дата УК"
        Me.UK_D_PS.Name = "UK_D_PS"
        Me.UK_D_PS.ReadOnly = True
        Me.UK_D_PS.Width = 90
        '
        'UK_N_KONTR
        '
        Me.UK_N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UK_N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UK_N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UK_N_KONTR.DefaultCellStyle = DataGridViewCellStyle86
        Me.UK_N_KONTR.HeaderText = "Номер контракта (договора) "
        Me.UK_N_KONTR.Name = "UK_N_KONTR"
        Me.UK_N_KONTR.ReadOnly = True
        Me.UK_N_KONTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UK_N_KONTR.Width = 130
        '
        'UK_D_KONTR
        '
        Me.UK_D_KONTR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UK_D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UK_D_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UK_D_KONTR.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.UK_D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle87.Format = "dd.MM.yyyy"
        Me.UK_D_KONTR.DefaultCellStyle = DataGridViewCellStyle87
        Me.UK_D_KONTR.HeaderText = "Дата контракта (договора)"
        Me.UK_D_KONTR.Name = "UK_D_KONTR"
        Me.UK_D_KONTR.ReadOnly = True
        Me.UK_D_KONTR.Width = 115
        '
        'UK_KVALK
        '
        Me.UK_KVALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UK_KVALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UK_KVALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UK_KVALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UK_KVALK.DefaultCellStyle = DataGridViewCellStyle88
        Me.UK_KVALK.HeaderText = "Код валюты контракта (договора)"
        Me.UK_KVALK.Name = "UK_KVALK"
        Me.UK_KVALK.ReadOnly = True
        Me.UK_KVALK.Width = 77
        '
        'UK_SUMK
        '
        Me.UK_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.UK_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UK_SUMK.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.UK_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle89.Format = "N2"
        Me.UK_SUMK.DefaultCellStyle = DataGridViewCellStyle89
        Me.UK_SUMK.HeaderText = "Сумма контракта (договора)"
        Me.UK_SUMK.Name = "UK_SUMK"
        Me.UK_SUMK.ReadOnly = True
        '
        'UK_D_END
        '
        Me.UK_D_END.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UK_D_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UK_D_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UK_D_END.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.UK_D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle90.Format = "dd.MM.yyyy"
        Me.UK_D_END.DefaultCellStyle = DataGridViewCellStyle90
        Me.UK_D_END.HeaderText = "Дата завершения исполнения обязательств по контракту (договору)"
        Me.UK_D_END.Name = "UK_D_END"
        Me.UK_D_END.ReadOnly = True
        Me.UK_D_END.Width = 90
        '
        'UK_D_CLOSE
        '
        Me.UK_D_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UK_D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UK_D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UK_D_CLOSE.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.UK_D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle91.Format = "dd.MM.yyyy"
        Me.UK_D_CLOSE.DefaultCellStyle = DataGridViewCellStyle91
        Me.UK_D_CLOSE.HeaderText = "Дата снятия с учёта контракта (договора) / Дата закрытия ПC"
        Me.UK_D_CLOSE.Name = "UK_D_CLOSE"
        Me.UK_D_CLOSE.ReadOnly = True
        Me.UK_D_CLOSE.Width = 83
        '
        'TabPS_MOD
        '
        Me.TabPS_MOD.Controls.Add(Me.GridMOD)
        Me.TabPS_MOD.Location = New System.Drawing.Point(4, 22)
        Me.TabPS_MOD.Name = "TabPS_MOD"
        Me.TabPS_MOD.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPS_MOD.Size = New System.Drawing.Size(648, 190)
        Me.TabPS_MOD.TabIndex = 6
        Me.TabPS_MOD.Text = "Переоформления УК"
        Me.TabPS_MOD.UseVisualStyleBackColor = True
        '
        'GridMOD
        '
        Me.GridMOD.AllowUserToAddRows = False
        Me.GridMOD.AllowUserToDeleteRows = False
        Me.GridMOD.AllowUserToOrderColumns = True
        Me.GridMOD.AllowUserToResizeRows = False
        DataGridViewCellStyle92.BackColor = System.Drawing.Color.LightGray
        Me.GridMOD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle92
        Me.GridMOD.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridMOD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridMOD.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle93.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle93.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle93.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle93.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle93.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridMOD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle93
        Me.GridMOD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridMOD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MOD_PS_ID, Me.MOD_ID, Me.MOD_N_PS, Me.MOD_D_PS, Me.MOD_KVALK, Me.MOD_SUMK, Me.MOD_N_PS_MOD, Me.MOD_D_PS_MOD, Me.MOD_D_SIGN_PEREOF, Me.MOD_N_DOC_PEREOF, Me.MOD_D_PRED_PEREOF, Me.MOD_PRIZ_PEREOF, Me.MOD_D_END_PREV})
        DataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle94.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle94.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle94.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle94.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridMOD.DefaultCellStyle = DataGridViewCellStyle94
        Me.GridMOD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMOD.Legend = Nothing
        Me.GridMOD.Location = New System.Drawing.Point(3, 3)
        Me.GridMOD.Name = "GridMOD"
        Me.GridMOD.ReadOnly = True
        Me.GridMOD.RowHeadersVisible = False
        Me.GridMOD.RowHeadersWidth = 45
        Me.GridMOD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle95.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridMOD.RowsDefaultCellStyle = DataGridViewCellStyle95
        Me.GridMOD.RowTemplate.Height = 19
        Me.GridMOD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridMOD.Size = New System.Drawing.Size(642, 184)
        Me.GridMOD.TabIndex = 5
        '
        'MOD_PS_ID
        '
        Me.MOD_PS_ID.AllowUserToSee = False
        Me.MOD_PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MOD_PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle96.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_PS_ID.DefaultCellStyle = DataGridViewCellStyle96
        Me.MOD_PS_ID.HeaderText = "PS_ID"
        Me.MOD_PS_ID.IsPrimaryKey = True
        Me.MOD_PS_ID.Name = "MOD_PS_ID"
        Me.MOD_PS_ID.ReadOnly = True
        Me.MOD_PS_ID.Visible = False
        '
        'MOD_ID
        '
        Me.MOD_ID.AllowUserToSee = False
        Me.MOD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MOD_ID.DataPropertyName = "MOD_ID"
        DataGridViewCellStyle97.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_ID.DefaultCellStyle = DataGridViewCellStyle97
        Me.MOD_ID.HeaderText = "MOD_ID"
        Me.MOD_ID.IsPrimaryKey = True
        Me.MOD_ID.Name = "MOD_ID"
        Me.MOD_ID.ReadOnly = True
        Me.MOD_ID.Visible = False
        '
        'MOD_N_PS
        '
        Me.MOD_N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MOD_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MOD_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle98.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_N_PS.DefaultCellStyle = DataGridViewCellStyle98
        Me.MOD_N_PS.HeaderText = "УНК"
        Me.MOD_N_PS.Name = "MOD_N_PS"
        Me.MOD_N_PS.ReadOnly = True
        Me.MOD_N_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MOD_N_PS.Width = 143
        '
        'MOD_D_PS
        '
        Me.MOD_D_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MOD_D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MOD_D_PS.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.MOD_D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle99.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle99.Format = "dd.MM.yyyy"
        Me.MOD_D_PS.DefaultCellStyle = DataGridViewCellStyle99
        Me.MOD_D_PS.HeaderText = "Дата УК"
        Me.MOD_D_PS.Name = "MOD_D_PS"
        Me.MOD_D_PS.ReadOnly = True
        Me.MOD_D_PS.Width = 90
        '
        'MOD_KVALK
        '
        Me.MOD_KVALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MOD_KVALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_KVALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MOD_KVALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle100.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_KVALK.DefaultCellStyle = DataGridViewCellStyle100
        Me.MOD_KVALK.HeaderText = "Код валюты контракта (договора)"
        Me.MOD_KVALK.Name = "MOD_KVALK"
        Me.MOD_KVALK.ReadOnly = True
        Me.MOD_KVALK.Width = 77
        '
        'MOD_SUMK
        '
        Me.MOD_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MOD_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MOD_SUMK.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.MOD_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle101.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle101.Format = "N2"
        Me.MOD_SUMK.DefaultCellStyle = DataGridViewCellStyle101
        Me.MOD_SUMK.HeaderText = "Сумма контракта (договора)"
        Me.MOD_SUMK.Name = "MOD_SUMK"
        Me.MOD_SUMK.ReadOnly = True
        '
        'MOD_N_PS_MOD
        '
        Me.MOD_N_PS_MOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MOD_N_PS_MOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MOD_N_PS_MOD.DataPropertyName = "N_PS_MOD"
        DataGridViewCellStyle102.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MOD_N_PS_MOD.DefaultCellStyle = DataGridViewCellStyle102
        Me.MOD_N_PS_MOD.HeaderText = "Номер переоформления"
        Me.MOD_N_PS_MOD.Name = "MOD_N_PS_MOD"
        Me.MOD_N_PS_MOD.ReadOnly = True
        Me.MOD_N_PS_MOD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MOD_N_PS_MOD.Width = 130
        '
        'MOD_D_PS_MOD
        '
        Me.MOD_D_PS_MOD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MOD_D_PS_MOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_D_PS_MOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MOD_D_PS_MOD.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.MOD_D_PS_MOD.DataPropertyName = "D_PS_MOD"
        DataGridViewCellStyle103.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle103.Format = "dd.MM.yyyy"
        Me.MOD_D_PS_MOD.DefaultCellStyle = DataGridViewCellStyle103
        Me.MOD_D_PS_MOD.HeaderText = "Дата переоформления"
        Me.MOD_D_PS_MOD.Name = "MOD_D_PS_MOD"
        Me.MOD_D_PS_MOD.ReadOnly = True
        Me.MOD_D_PS_MOD.Width = 115
        '
        'MOD_D_SIGN_PEREOF
        '
        Me.MOD_D_SIGN_PEREOF.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MOD_D_SIGN_PEREOF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_D_SIGN_PEREOF.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MOD_D_SIGN_PEREOF.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.MOD_D_SIGN_PEREOF.DataPropertyName = "D_SIGN_PEREOF"
        DataGridViewCellStyle104.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle104.Format = "dd.MM.yyyy"
        Me.MOD_D_SIGN_PEREOF.DefaultCellStyle = DataGridViewCellStyle104
        Me.MOD_D_SIGN_PEREOF.HeaderText = "Дата документа-основания для переоформления"
        Me.MOD_D_SIGN_PEREOF.Name = "MOD_D_SIGN_PEREOF"
        Me.MOD_D_SIGN_PEREOF.ReadOnly = True
        Me.MOD_D_SIGN_PEREOF.Width = 110
        '
        'MOD_N_DOC_PEREOF
        '
        Me.MOD_N_DOC_PEREOF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_N_DOC_PEREOF.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MOD_N_DOC_PEREOF.DataPropertyName = "N_DOC_PEREOF"
        DataGridViewCellStyle105.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_N_DOC_PEREOF.DefaultCellStyle = DataGridViewCellStyle105
        Me.MOD_N_DOC_PEREOF.HeaderText = "Номер документа-основания для переоформления"
        Me.MOD_N_DOC_PEREOF.Name = "MOD_N_DOC_PEREOF"
        Me.MOD_N_DOC_PEREOF.ReadOnly = True
        Me.MOD_N_DOC_PEREOF.Width = 110
        '
        'MOD_D_PRED_PEREOF
        '
        Me.MOD_D_PRED_PEREOF.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MOD_D_PRED_PEREOF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_D_PRED_PEREOF.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MOD_D_PRED_PEREOF.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.MOD_D_PRED_PEREOF.DataPropertyName = "D_PRED_PEREOF"
        DataGridViewCellStyle106.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle106.Format = "dd.MM.yyyy"
        Me.MOD_D_PRED_PEREOF.DefaultCellStyle = DataGridViewCellStyle106
        Me.MOD_D_PRED_PEREOF.HeaderText = "Дата представления документов в банк"
        Me.MOD_D_PRED_PEREOF.Name = "MOD_D_PRED_PEREOF"
        Me.MOD_D_PRED_PEREOF.ReadOnly = True
        '
        'MOD_PRIZ_PEREOF
        '
        Me.MOD_PRIZ_PEREOF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_PRIZ_PEREOF.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MOD_PRIZ_PEREOF.DataPropertyName = "PRIZ_PEREOF"
        DataGridViewCellStyle107.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_PRIZ_PEREOF.DefaultCellStyle = DataGridViewCellStyle107
        Me.MOD_PRIZ_PEREOF.HeaderText = "Основание для переоформления"
        Me.MOD_PRIZ_PEREOF.Name = "MOD_PRIZ_PEREOF"
        Me.MOD_PRIZ_PEREOF.ReadOnly = True
        Me.MOD_PRIZ_PEREOF.Width = 110
        '
        'MOD_D_END_PREV
        '
        Me.MOD_D_END_PREV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MOD_D_END_PREV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MOD_D_END_PREV.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.MOD_D_END_PREV.DataPropertyName = "D_END_PREV"
        DataGridViewCellStyle108.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle108.Format = "dd.MM.yyyy"
        Me.MOD_D_END_PREV.DefaultCellStyle = DataGridViewCellStyle108
        Me.MOD_D_END_PREV.HeaderText = "Дата завершения исполнения обязательств до пролонгации контракта"
        Me.MOD_D_END_PREV.Name = "MOD_D_END_PREV"
        Me.MOD_D_END_PREV.ReadOnly = True
        Me.MOD_D_END_PREV.Width = 110
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(190, 20)
        Me.Label16.TabIndex = 69
        Me.Label16.Text = "Тип документа"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDocument
        '
        Me.cmbDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDocument.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocument.Location = New System.Drawing.Point(204, 15)
        Me.cmbDocument.MaxLength = 300
        Me.cmbDocument.Name = "cmbDocument"
        Me.cmbDocument.Size = New System.Drawing.Size(452, 21)
        Me.cmbDocument.TabIndex = 4
        '
        'grbVioletion
        '
        Me.grbVioletion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbVioletion.Controls.Add(Me.btnMonth_D_KONTR)
        Me.grbVioletion.Controls.Add(Me.btnMonth_DATE_DEF_VIOLATION)
        Me.grbVioletion.Controls.Add(Me.btnMonth_DATE_VIOLATION)
        Me.grbVioletion.Controls.Add(Me.tbD_KONTR)
        Me.grbVioletion.Controls.Add(Me.Label36)
        Me.grbVioletion.Controls.Add(Me.tbN_KONTR)
        Me.grbVioletion.Controls.Add(Me.Label34)
        Me.grbVioletion.Controls.Add(Me.tbD_PS)
        Me.grbVioletion.Controls.Add(Me.Label33)
        Me.grbVioletion.Controls.Add(Me.cmbPS)
        Me.grbVioletion.Controls.Add(Me.Label29)
        Me.grbVioletion.Controls.Add(Me.tbPRIM)
        Me.grbVioletion.Controls.Add(Me.Label21)
        Me.grbVioletion.Controls.Add(Me.tbDATE_DEF_VIOLATION)
        Me.grbVioletion.Controls.Add(Me.Label18)
        Me.grbVioletion.Controls.Add(Me.tbNameVal)
        Me.grbVioletion.Controls.Add(Me.Label8)
        Me.grbVioletion.Controls.Add(Me.Label9)
        Me.grbVioletion.Controls.Add(Me.Label10)
        Me.grbVioletion.Controls.Add(Me.tbDATE_VIOLATION)
        Me.grbVioletion.Controls.Add(Me.cmbKOD_VAL)
        Me.grbVioletion.Controls.Add(Me.tbSUM_VIOLATION)
        Me.grbVioletion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grbVioletion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbVioletion.Location = New System.Drawing.Point(8, 333)
        Me.grbVioletion.Name = "grbVioletion"
        Me.grbVioletion.Size = New System.Drawing.Size(664, 144)
        Me.grbVioletion.TabIndex = 6
        Me.grbVioletion.TabStop = False
        Me.grbVioletion.Text = "Нарушение"
        '
        'btnMonth_D_KONTR
        '
        Me.btnMonth_D_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMonth_D_KONTR.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_KONTR.Location = New System.Drawing.Point(633, 89)
        Me.btnMonth_D_KONTR.Name = "btnMonth_D_KONTR"
        Me.btnMonth_D_KONTR.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_KONTR.TabIndex = 108
        Me.btnMonth_D_KONTR.TabStop = False
        '
        'btnMonth_DATE_DEF_VIOLATION
        '
        Me.btnMonth_DATE_DEF_VIOLATION.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMonth_DATE_DEF_VIOLATION.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_DEF_VIOLATION.Location = New System.Drawing.Point(633, 39)
        Me.btnMonth_DATE_DEF_VIOLATION.Name = "btnMonth_DATE_DEF_VIOLATION"
        Me.btnMonth_DATE_DEF_VIOLATION.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATE_DEF_VIOLATION.TabIndex = 107
        Me.btnMonth_DATE_DEF_VIOLATION.TabStop = False
        '
        'btnMonth_DATE_VIOLATION
        '
        Me.btnMonth_DATE_VIOLATION.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMonth_DATE_VIOLATION.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_VIOLATION.Location = New System.Drawing.Point(633, 14)
        Me.btnMonth_DATE_VIOLATION.Name = "btnMonth_DATE_VIOLATION"
        Me.btnMonth_DATE_VIOLATION.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATE_VIOLATION.TabIndex = 106
        Me.btnMonth_DATE_VIOLATION.TabStop = False
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_KONTR.Location = New System.Drawing.Point(540, 90)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.Size = New System.Drawing.Size(88, 20)
        Me.tbD_KONTR.TabIndex = 15
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(400, 90)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(134, 20)
        Me.Label36.TabIndex = 105
        Me.Label36.Text = "Дата договора"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KONTR
        '
        Me.tbN_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR.Location = New System.Drawing.Point(204, 90)
        Me.tbN_KONTR.MaxLength = 100
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.Size = New System.Drawing.Size(188, 20)
        Me.tbN_KONTR.TabIndex = 14
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 90)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(190, 20)
        Me.Label34.TabIndex = 103
        Me.Label34.Text = "Номер договора "
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PS
        '
        Me.tbD_PS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_PS.Enabled = False
        Me.tbD_PS.Location = New System.Drawing.Point(540, 65)
        Me.tbD_PS.MaxLength = 10
        Me.tbD_PS.Name = "tbD_PS"
        Me.tbD_PS.Size = New System.Drawing.Size(88, 20)
        Me.tbD_PS.TabIndex = 13
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.BackColor = System.Drawing.Color.Silver
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(400, 65)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(134, 20)
        Me.Label33.TabIndex = 101
        Me.Label33.Text = "Дата УК ( ПС )"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPS
        '
        Me.cmbPS.Location = New System.Drawing.Point(204, 65)
        Me.cmbPS.MaxLength = 22
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(188, 21)
        Me.cmbPS.TabIndex = 12
        Me.cmbPS.TabStop = False
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 65)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(190, 20)
        Me.Label29.TabIndex = 99
        Me.Label29.Text = "Номер УК ( ПС )"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Location = New System.Drawing.Point(204, 115)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(452, 20)
        Me.tbPRIM.TabIndex = 16
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 115)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(190, 20)
        Me.Label21.TabIndex = 98
        Me.Label21.Text = "Примечание"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_DEF_VIOLATION
        '
        Me.tbDATE_DEF_VIOLATION.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_DEF_VIOLATION.Location = New System.Drawing.Point(540, 40)
        Me.tbDATE_DEF_VIOLATION.MaxLength = 10
        Me.tbDATE_DEF_VIOLATION.Name = "tbDATE_DEF_VIOLATION"
        Me.tbDATE_DEF_VIOLATION.Size = New System.Drawing.Size(88, 20)
        Me.tbDATE_DEF_VIOLATION.TabIndex = 11
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(400, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(134, 20)
        Me.Label18.TabIndex = 97
        Me.Label18.Text = "Дата выявления"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameVal
        '
        Me.tbNameVal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameVal.Enabled = False
        Me.tbNameVal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNameVal.Location = New System.Drawing.Point(204, 15)
        Me.tbNameVal.Name = "tbNameVal"
        Me.tbNameVal.Size = New System.Drawing.Size(188, 20)
        Me.tbNameVal.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(400, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(134, 20)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "Дата нарушения"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.TabIndex = 93
        Me.Label9.Text = "Код валюты"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(190, 20)
        Me.Label10.TabIndex = 96
        Me.Label10.Text = "Сумма операции / нарушения"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_VIOLATION
        '
        Me.tbDATE_VIOLATION.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_VIOLATION.Location = New System.Drawing.Point(540, 15)
        Me.tbDATE_VIOLATION.MaxLength = 10
        Me.tbDATE_VIOLATION.Name = "tbDATE_VIOLATION"
        Me.tbDATE_VIOLATION.Size = New System.Drawing.Size(88, 20)
        Me.tbDATE_VIOLATION.TabIndex = 10
        '
        'cmbKOD_VAL
        '
        Me.cmbKOD_VAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKOD_VAL.Location = New System.Drawing.Point(96, 15)
        Me.cmbKOD_VAL.MaxLength = 3
        Me.cmbKOD_VAL.Name = "cmbKOD_VAL"
        Me.cmbKOD_VAL.Size = New System.Drawing.Size(102, 21)
        Me.cmbKOD_VAL.TabIndex = 7
        '
        'tbSUM_VIOLATION
        '
        Me.tbSUM_VIOLATION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUM_VIOLATION.Location = New System.Drawing.Point(204, 40)
        Me.tbSUM_VIOLATION.Name = "tbSUM_VIOLATION"
        Me.tbSUM_VIOLATION.Size = New System.Drawing.Size(188, 20)
        Me.tbSUM_VIOLATION.TabIndex = 9
        '
        'grbResident
        '
        Me.grbResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbResident.Controls.Add(Me.btnFindResident)
        Me.grbResident.Controls.Add(Me.cmbResident)
        Me.grbResident.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grbResident.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbResident.Location = New System.Drawing.Point(8, 10)
        Me.grbResident.Name = "grbResident"
        Me.grbResident.Size = New System.Drawing.Size(664, 48)
        Me.grbResident.TabIndex = 0
        Me.grbResident.TabStop = False
        Me.grbResident.Text = "Клиент Банка"
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(630, 15)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 2
        Me.btnFindResident.TabStop = False
        '
        'cmbResident
        '
        Me.cmbResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResident.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResident.Location = New System.Drawing.Point(8, 16)
        Me.cmbResident.MaxLength = 300
        Me.cmbResident.Name = "cmbResident"
        Me.cmbResident.Size = New System.Drawing.Size(616, 21)
        Me.cmbResident.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.tbN_ACCEPT_AKT)
        Me.GroupBox3.Controls.Add(Me.btnMove)
        Me.GroupBox3.Controls.Add(Me.tbD_ACCEPT_AKT)
        Me.GroupBox3.Controls.Add(Me.tbN_PUNKT)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 480)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(664, 68)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Нарушенная норма нормативного правового акта"
        '
        'tbN_ACCEPT_AKT
        '
        Me.tbN_ACCEPT_AKT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbN_ACCEPT_AKT.Location = New System.Drawing.Point(65, 16)
        Me.tbN_ACCEPT_AKT.MaxLength = 100
        Me.tbN_ACCEPT_AKT.Name = "tbN_ACCEPT_AKT"
        Me.tbN_ACCEPT_AKT.Size = New System.Drawing.Size(218, 20)
        Me.tbN_ACCEPT_AKT.TabIndex = 18
        '
        'btnMove
        '
        Me.btnMove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnMove.ImageIndex = 0
        Me.btnMove.Location = New System.Drawing.Point(568, 15)
        Me.btnMove.Name = "btnMove"
        Me.btnMove.Size = New System.Drawing.Size(84, 22)
        Me.btnMove.TabIndex = 21
        Me.btnMove.Text = "Выбрать"
        Me.TTBtn.SetToolTip(Me.btnMove, "Выбрать")
        '
        'tbD_ACCEPT_AKT
        '
        Me.tbD_ACCEPT_AKT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_ACCEPT_AKT.Location = New System.Drawing.Point(416, 16)
        Me.tbD_ACCEPT_AKT.MaxLength = 10
        Me.tbD_ACCEPT_AKT.Name = "tbD_ACCEPT_AKT"
        Me.tbD_ACCEPT_AKT.Size = New System.Drawing.Size(146, 20)
        Me.tbD_ACCEPT_AKT.TabIndex = 19
        '
        'tbN_PUNKT
        '
        Me.tbN_PUNKT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PUNKT.Location = New System.Drawing.Point(290, 41)
        Me.tbN_PUNKT.MaxLength = 100
        Me.tbN_PUNKT.Name = "tbN_PUNKT"
        Me.tbN_PUNKT.Size = New System.Drawing.Size(361, 20)
        Me.tbN_PUNKT.TabIndex = 20
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Silver
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 41)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(275, 20)
        Me.Label26.TabIndex = 102
        Me.Label26.Text = "Номер подпункта, пункта, части, статьи"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(51, 20)
        Me.Label22.TabIndex = 98
        Me.Label22.Text = "Номер "
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(290, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(121, 20)
        Me.Label25.TabIndex = 100
        Me.Label25.Text = "Дата принятия "
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabResident
        '
        Me.tabResident.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabResident.Controls.Add(Me.tbKPP)
        Me.tabResident.Controls.Add(Me.Label35)
        Me.tabResident.Controls.Add(Me.tbTYPE)
        Me.tabResident.Controls.Add(Me.Label15)
        Me.tabResident.Controls.Add(Me.tbKIO)
        Me.tabResident.Controls.Add(Me.tbPR_REZ)
        Me.tabResident.Controls.Add(Me.tbLIVE_ADRESS)
        Me.tabResident.Controls.Add(Me.tbADRESS)
        Me.tabResident.Controls.Add(Me.tbPLACE_GREG)
        Me.tabResident.Controls.Add(Me.tbPOST_ADRESS)
        Me.tabResident.Controls.Add(Me.tbCountry)
        Me.tabResident.Controls.Add(Me.grbCERTIF)
        Me.tabResident.Controls.Add(Me.tbName)
        Me.tabResident.Controls.Add(Me.txtLIVE_ADRESS)
        Me.tabResident.Controls.Add(Me.Label11)
        Me.tabResident.Controls.Add(Me.txtADRESS)
        Me.tabResident.Controls.Add(Me.tbNameCountry)
        Me.tabResident.Controls.Add(Me.Label6)
        Me.tabResident.Controls.Add(Me.Label23)
        Me.tabResident.Controls.Add(Me.Label4)
        Me.tabResident.Controls.Add(Me.tbINN)
        Me.tabResident.Controls.Add(Me.Label3)
        Me.tabResident.Controls.Add(Me.tbNAMER_S)
        Me.tabResident.Controls.Add(Me.Label2)
        Me.tabResident.Controls.Add(Me.Label1)
        Me.tabResident.Controls.Add(Me.Label24)
        Me.tabResident.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabResident.Location = New System.Drawing.Point(4, 36)
        Me.tabResident.Name = "tabResident"
        Me.tabResident.Padding = New System.Windows.Forms.Padding(1)
        Me.tabResident.Size = New System.Drawing.Size(696, 572)
        Me.tabResident.TabIndex = 1
        Me.tabResident.Text = "2. Сведения о Клиенте Банка"
        Me.tabResident.ToolTipText = "Сведения о Клиенте Банка"
        Me.tabResident.Visible = False
        '
        'tbKPP
        '
        Me.tbKPP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKPP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbKPP.Location = New System.Drawing.Point(448, 60)
        Me.tbKPP.MaxLength = 12
        Me.tbKPP.Name = "tbKPP"
        Me.tbKPP.ReadOnly = True
        Me.tbKPP.Size = New System.Drawing.Size(80, 20)
        Me.tbKPP.TabIndex = 158
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(376, 60)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(64, 20)
        Me.Label35.TabIndex = 157
        Me.Label35.Text = "КПП"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTYPE
        '
        Me.tbTYPE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTYPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbTYPE.Location = New System.Drawing.Point(255, 110)
        Me.tbTYPE.MaxLength = 100
        Me.tbTYPE.Name = "tbTYPE"
        Me.tbTYPE.ReadOnly = True
        Me.tbTYPE.Size = New System.Drawing.Size(432, 20)
        Me.tbTYPE.TabIndex = 156
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(536, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 20)
        Me.Label15.TabIndex = 155
        Me.Label15.Text = "КИО"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbKIO
        '
        Me.tbKIO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbKIO.Location = New System.Drawing.Point(608, 60)
        Me.tbKIO.MaxLength = 12
        Me.tbKIO.Name = "tbKIO"
        Me.tbKIO.ReadOnly = True
        Me.tbKIO.Size = New System.Drawing.Size(80, 20)
        Me.tbKIO.TabIndex = 154
        '
        'tbPR_REZ
        '
        Me.tbPR_REZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPR_REZ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbPR_REZ.Location = New System.Drawing.Point(255, 85)
        Me.tbPR_REZ.MaxLength = 100
        Me.tbPR_REZ.Name = "tbPR_REZ"
        Me.tbPR_REZ.ReadOnly = True
        Me.tbPR_REZ.Size = New System.Drawing.Size(432, 20)
        Me.tbPR_REZ.TabIndex = 153
        '
        'tbLIVE_ADRESS
        '
        Me.tbLIVE_ADRESS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbLIVE_ADRESS.Location = New System.Drawing.Point(255, 212)
        Me.tbLIVE_ADRESS.MaxLength = 500
        Me.tbLIVE_ADRESS.Name = "tbLIVE_ADRESS"
        Me.tbLIVE_ADRESS.ReadOnly = True
        Me.tbLIVE_ADRESS.Size = New System.Drawing.Size(432, 20)
        Me.tbLIVE_ADRESS.TabIndex = 152
        Me.tbLIVE_ADRESS.Visible = False
        '
        'tbADRESS
        '
        Me.tbADRESS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbADRESS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbADRESS.Location = New System.Drawing.Point(255, 186)
        Me.tbADRESS.MaxLength = 500
        Me.tbADRESS.Name = "tbADRESS"
        Me.tbADRESS.ReadOnly = True
        Me.tbADRESS.Size = New System.Drawing.Size(432, 20)
        Me.tbADRESS.TabIndex = 150
        Me.tbADRESS.Visible = False
        '
        'tbPLACE_GREG
        '
        Me.tbPLACE_GREG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPLACE_GREG.Location = New System.Drawing.Point(255, 135)
        Me.tbPLACE_GREG.MaxLength = 500
        Me.tbPLACE_GREG.Name = "tbPLACE_GREG"
        Me.tbPLACE_GREG.ReadOnly = True
        Me.tbPLACE_GREG.Size = New System.Drawing.Size(432, 20)
        Me.tbPLACE_GREG.TabIndex = 149
        Me.tbPLACE_GREG.Visible = False
        '
        'tbPOST_ADRESS
        '
        Me.tbPOST_ADRESS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPOST_ADRESS.Location = New System.Drawing.Point(255, 237)
        Me.tbPOST_ADRESS.MaxLength = 500
        Me.tbPOST_ADRESS.Name = "tbPOST_ADRESS"
        Me.tbPOST_ADRESS.ReadOnly = True
        Me.tbPOST_ADRESS.Size = New System.Drawing.Size(432, 20)
        Me.tbPOST_ADRESS.TabIndex = 148
        Me.tbPOST_ADRESS.Visible = False
        '
        'tbCountry
        '
        Me.tbCountry.Location = New System.Drawing.Point(255, 161)
        Me.tbCountry.MaxLength = 100
        Me.tbCountry.Name = "tbCountry"
        Me.tbCountry.ReadOnly = True
        Me.tbCountry.Size = New System.Drawing.Size(96, 20)
        Me.tbCountry.TabIndex = 146
        Me.tbCountry.Visible = False
        '
        'grbCERTIF
        '
        Me.grbCERTIF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbCERTIF.Controls.Add(Me.tbID_KOD_4498U)
        Me.grbCERTIF.Controls.Add(Me.tbID_DATE)
        Me.grbCERTIF.Controls.Add(Me.Label27)
        Me.grbCERTIF.Controls.Add(Me.tbID_PLACE)
        Me.grbCERTIF.Controls.Add(Me.Label28)
        Me.grbCERTIF.Controls.Add(Me.tbID_SERIA_NUMBER)
        Me.grbCERTIF.Controls.Add(Me.Label30)
        Me.grbCERTIF.Controls.Add(Me.Label31)
        Me.grbCERTIF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbCERTIF.Location = New System.Drawing.Point(8, 278)
        Me.grbCERTIF.Name = "grbCERTIF"
        Me.grbCERTIF.Size = New System.Drawing.Size(680, 134)
        Me.grbCERTIF.TabIndex = 145
        Me.grbCERTIF.TabStop = False
        Me.grbCERTIF.Text = "Документ, удостоверяющий личность физического лица"
        Me.grbCERTIF.Visible = False
        '
        'tbID_KOD_4498U
        '
        Me.tbID_KOD_4498U.Location = New System.Drawing.Point(248, 20)
        Me.tbID_KOD_4498U.MaxLength = 100
        Me.tbID_KOD_4498U.Name = "tbID_KOD_4498U"
        Me.tbID_KOD_4498U.ReadOnly = True
        Me.tbID_KOD_4498U.Size = New System.Drawing.Size(96, 20)
        Me.tbID_KOD_4498U.TabIndex = 150
        '
        'tbID_DATE
        '
        Me.tbID_DATE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbID_DATE.Location = New System.Drawing.Point(248, 102)
        Me.tbID_DATE.MaxLength = 10
        Me.tbID_DATE.Name = "tbID_DATE"
        Me.tbID_DATE.ReadOnly = True
        Me.tbID_DATE.Size = New System.Drawing.Size(424, 20)
        Me.tbID_DATE.TabIndex = 37
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Silver
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 102)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(232, 20)
        Me.Label27.TabIndex = 149
        Me.Label27.Text = "Дата выдачи документа"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbID_PLACE
        '
        Me.tbID_PLACE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbID_PLACE.Location = New System.Drawing.Point(248, 70)
        Me.tbID_PLACE.MaxLength = 500
        Me.tbID_PLACE.Name = "tbID_PLACE"
        Me.tbID_PLACE.ReadOnly = True
        Me.tbID_PLACE.Size = New System.Drawing.Size(424, 20)
        Me.tbID_PLACE.TabIndex = 36
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Silver
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(8, 70)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(232, 26)
        Me.Label28.TabIndex = 147
        Me.Label28.Text = "Наименование органа, выдавшего документ"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbID_SERIA_NUMBER
        '
        Me.tbID_SERIA_NUMBER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbID_SERIA_NUMBER.Location = New System.Drawing.Point(248, 45)
        Me.tbID_SERIA_NUMBER.MaxLength = 50
        Me.tbID_SERIA_NUMBER.Name = "tbID_SERIA_NUMBER"
        Me.tbID_SERIA_NUMBER.ReadOnly = True
        Me.tbID_SERIA_NUMBER.Size = New System.Drawing.Size(424, 20)
        Me.tbID_SERIA_NUMBER.TabIndex = 35
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Silver
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 45)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(232, 20)
        Me.Label30.TabIndex = 143
        Me.Label30.Text = "Серия и номер документа"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Silver
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(8, 20)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(232, 20)
        Me.Label31.TabIndex = 142
        Me.Label31.Text = "Код вида документа"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbName
        '
        Me.tbName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbName.Location = New System.Drawing.Point(255, 10)
        Me.tbName.MaxLength = 300
        Me.tbName.Name = "tbName"
        Me.tbName.ReadOnly = True
        Me.tbName.Size = New System.Drawing.Size(432, 20)
        Me.tbName.TabIndex = 144
        '
        'txtLIVE_ADRESS
        '
        Me.txtLIVE_ADRESS.BackColor = System.Drawing.Color.Silver
        Me.txtLIVE_ADRESS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLIVE_ADRESS.Location = New System.Drawing.Point(8, 212)
        Me.txtLIVE_ADRESS.Name = "txtLIVE_ADRESS"
        Me.txtLIVE_ADRESS.Size = New System.Drawing.Size(240, 20)
        Me.txtLIVE_ADRESS.TabIndex = 139
        Me.txtLIVE_ADRESS.Text = "Адрес места пребывания "
        Me.txtLIVE_ADRESS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtLIVE_ADRESS.Visible = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 237)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(240, 20)
        Me.Label11.TabIndex = 137
        Me.Label11.Text = "Почтовый адрес "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Visible = False
        '
        'txtADRESS
        '
        Me.txtADRESS.BackColor = System.Drawing.Color.Silver
        Me.txtADRESS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtADRESS.Location = New System.Drawing.Point(8, 186)
        Me.txtADRESS.Name = "txtADRESS"
        Me.txtADRESS.Size = New System.Drawing.Size(240, 20)
        Me.txtADRESS.TabIndex = 135
        Me.txtADRESS.Text = "Место нахождения"
        Me.txtADRESS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtADRESS.Visible = False
        '
        'tbNameCountry
        '
        Me.tbNameCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameCountry.Location = New System.Drawing.Point(360, 161)
        Me.tbNameCountry.MaxLength = 100
        Me.tbNameCountry.Name = "tbNameCountry"
        Me.tbNameCountry.ReadOnly = True
        Me.tbNameCountry.Size = New System.Drawing.Size(327, 20)
        Me.tbNameCountry.TabIndex = 134
        Me.tbNameCountry.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 161)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(240, 20)
        Me.Label6.TabIndex = 132
        Me.Label6.Text = "Страна регистрации "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Visible = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(8, 135)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(240, 20)
        Me.Label23.TabIndex = 130
        Me.Label23.Text = "Место гос. регистрации Клиента"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(240, 20)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Тип Клиента Банка"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbINN
        '
        Me.tbINN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbINN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbINN.Location = New System.Drawing.Point(255, 60)
        Me.tbINN.MaxLength = 12
        Me.tbINN.Name = "tbINN"
        Me.tbINN.ReadOnly = True
        Me.tbINN.Size = New System.Drawing.Size(113, 20)
        Me.tbINN.TabIndex = 127
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(240, 20)
        Me.Label3.TabIndex = 126
        Me.Label3.Text = "ИНН"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNAMER_S
        '
        Me.tbNAMER_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMER_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNAMER_S.Location = New System.Drawing.Point(255, 35)
        Me.tbNAMER_S.MaxLength = 300
        Me.tbNAMER_S.Name = "tbNAMER_S"
        Me.tbNAMER_S.ReadOnly = True
        Me.tbNAMER_S.Size = New System.Drawing.Size(432, 20)
        Me.tbNAMER_S.TabIndex = 125
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(240, 20)
        Me.Label2.TabIndex = 124
        Me.Label2.Text = "Сокращенное наименование"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 20)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "Полное наименование"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(8, 85)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(240, 20)
        Me.Label24.TabIndex = 51
        Me.Label24.Text = "Статус"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabBANK
        '
        Me.tabBANK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabBANK.Controls.Add(Me.GroupBox2)
        Me.tabBANK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabBANK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabBANK.Location = New System.Drawing.Point(4, 36)
        Me.tabBANK.Name = "tabBANK"
        Me.tabBANK.Size = New System.Drawing.Size(696, 572)
        Me.tabBANK.TabIndex = 3
        Me.tabBANK.Text = "3. Сведения об уполномоченном банке"
        Me.tabBANK.ToolTipText = "Сведения об уполномоченном банке"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.tbBankRegNumber)
        Me.GroupBox2.Controls.Add(Me.tbNAMEB_S)
        Me.GroupBox2.Controls.Add(Me.tbBankName)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.tbBankBIK)
        Me.GroupBox2.Controls.Add(Me.tbOKATO)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(678, 519)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'tbBankRegNumber
        '
        Me.tbBankRegNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBankRegNumber.Location = New System.Drawing.Point(272, 65)
        Me.tbBankRegNumber.MaxLength = 9
        Me.tbBankRegNumber.Name = "tbBankRegNumber"
        Me.tbBankRegNumber.ReadOnly = True
        Me.tbBankRegNumber.Size = New System.Drawing.Size(152, 20)
        Me.tbBankRegNumber.TabIndex = 126
        '
        'tbNAMEB_S
        '
        Me.tbNAMEB_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMEB_S.Location = New System.Drawing.Point(272, 40)
        Me.tbNAMEB_S.MaxLength = 300
        Me.tbNAMEB_S.Name = "tbNAMEB_S"
        Me.tbNAMEB_S.ReadOnly = True
        Me.tbNAMEB_S.Size = New System.Drawing.Size(400, 20)
        Me.tbNAMEB_S.TabIndex = 125
        '
        'tbBankName
        '
        Me.tbBankName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBankName.Location = New System.Drawing.Point(272, 15)
        Me.tbBankName.MaxLength = 300
        Me.tbBankName.Name = "tbBankName"
        Me.tbBankName.ReadOnly = True
        Me.tbBankName.Size = New System.Drawing.Size(400, 20)
        Me.tbBankName.TabIndex = 124
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(8, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(256, 20)
        Me.Label17.TabIndex = 123
        Me.Label17.Text = "Сокращенное наименование"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(256, 20)
        Me.Label5.TabIndex = 122
        Me.Label5.Text = "Полное наименование"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbBankBIK
        '
        Me.tbBankBIK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBankBIK.Location = New System.Drawing.Point(272, 115)
        Me.tbBankBIK.MaxLength = 9
        Me.tbBankBIK.Name = "tbBankBIK"
        Me.tbBankBIK.ReadOnly = True
        Me.tbBankBIK.Size = New System.Drawing.Size(152, 20)
        Me.tbBankBIK.TabIndex = 121
        '
        'tbOKATO
        '
        Me.tbOKATO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOKATO.Location = New System.Drawing.Point(272, 90)
        Me.tbOKATO.MaxLength = 11
        Me.tbOKATO.Name = "tbOKATO"
        Me.tbOKATO.ReadOnly = True
        Me.tbOKATO.Size = New System.Drawing.Size(152, 20)
        Me.tbOKATO.TabIndex = 120
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Location = New System.Drawing.Point(8, 115)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(256, 20)
        Me.Label12.TabIndex = 88
        Me.Label12.Text = "БИК"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Location = New System.Drawing.Point(8, 90)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(256, 20)
        Me.Label13.TabIndex = 80
        Me.Label13.Text = "ОКАТО"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 65)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(256, 20)
        Me.Label20.TabIndex = 63
        Me.Label20.Text = "Регистрационный / порядковый номер"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TTKodUsl
        '
        Me.TTKodUsl.AutoPopDelay = 5000
        Me.TTKodUsl.InitialDelay = 500
        Me.TTKodUsl.ReshowDelay = 100
        Me.TTKodUsl.ShowAlways = True
        '
        'Frm4498U_ADD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(720, 648)
        Me.Controls.Add(Me.tab4498U_D)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.BtnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(ComponentResourceManager.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "Frm4498U_ADD"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.tab4498U_D.ResumeLayout(False)
        Me.tabVIOLATION.ResumeLayout(False)
        Me.tbVIOLATION.ResumeLayout(False)
        Me.gbDocForReference.ResumeLayout(False)
        Me.TabGrids.ResumeLayout(False)
        Me.TabOplata.ResumeLayout(False)
        CType(Me.GridOplata, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSPR_VAL_OPR.ResumeLayout(False)
        CType(Me.GridVO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSPR_CONFIRM.ResumeLayout(False)
        CType(Me.GridPD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSPR_RUB.ResumeLayout(False)
        CType(Me.GridRF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabUK.ResumeLayout(False)
        CType(Me.GridUK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPS_MOD.ResumeLayout(False)
        CType(Me.GridMOD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbVioletion.ResumeLayout(False)
        Me.grbVioletion.PerformLayout()
        Me.grbResident.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.tabResident.ResumeLayout(False)
        Me.tabResident.PerformLayout()
        Me.grbCERTIF.ResumeLayout(False)
        Me.grbCERTIF.PerformLayout()
        Me.tabBANK.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

Partial Class FrmXmlDoc_PsCredit
    Inherits System.Windows.Forms.Form

    'NOTE: the following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
        Dim DataGridViewCellStyle109 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle110 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle111 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle112 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle113 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtDate = New System.Windows.Forms.Label()
        Me.txtPassportN = New System.Windows.Forms.Label()
        Me.txtPassportSep1 = New System.Windows.Forms.Label()
        Me.txtPassportSep2 = New System.Windows.Forms.Label()
        Me.txtPassportSep3 = New System.Windows.Forms.Label()
        Me.txtPassportSep4 = New System.Windows.Forms.Label()
        Me.cbPasport_20 = New System.Windows.Forms.ComboBox()
        Me.cbPasport_22 = New System.Windows.Forms.ComboBox()
        Me.txtBank = New System.Windows.Forms.Label()
        Me.tbPasport_1 = New System.Windows.Forms.MaskedTextBox()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.tbBank = New System.Windows.Forms.TextBox()
        Me.tbPasport_2 = New System.Windows.Forms.MaskedTextBox()
        Me.tbPasport_3 = New System.Windows.Forms.MaskedTextBox()
        Me.tbDate = New System.Windows.Forms.MaskedTextBox()
        Me.toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbPS = New System.Windows.Forms.GroupBox()
        Me.txtR1234 = New System.Windows.Forms.Label()
        Me.cbR1234 = New System.Windows.Forms.ComboBox()
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.tabResident = New System.Windows.Forms.TabPage()
        Me.tbRegDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtRegDate = New System.Windows.Forms.Label()
        Me.tbKpp = New System.Windows.Forms.MaskedTextBox()
        Me.tbInn = New System.Windows.Forms.MaskedTextBox()
        Me.tbRegNum = New System.Windows.Forms.MaskedTextBox()
        Me.txtInnKppSep = New System.Windows.Forms.Label()
        Me.tbInnKpp = New System.Windows.Forms.Label()
        Me.txtRegNum = New System.Windows.Forms.Label()
        Me.tbOfis = New System.Windows.Forms.TextBox()
        Me.txtOfis = New System.Windows.Forms.Label()
        Me.tbKorpus = New System.Windows.Forms.TextBox()
        Me.txtKorpus = New System.Windows.Forms.Label()
        Me.tbDom = New System.Windows.Forms.TextBox()
        Me.txtDom = New System.Windows.Forms.Label()
        Me.tbNPunkt = New System.Windows.Forms.TextBox()
        Me.txtNPunkt = New System.Windows.Forms.Label()
        Me.tbUlica = New System.Windows.Forms.TextBox()
        Me.txtUlica = New System.Windows.Forms.Label()
        Me.tbGorod = New System.Windows.Forms.TextBox()
        Me.txtGorod = New System.Windows.Forms.Label()
        Me.tbRajon = New System.Windows.Forms.TextBox()
        Me.txtRajon = New System.Windows.Forms.Label()
        Me.tbSubject = New System.Windows.Forms.TextBox()
        Me.txtSubject = New System.Windows.Forms.Label()
        Me.tbResident = New System.Windows.Forms.TextBox()
        Me.txtResident = New System.Windows.Forms.Label()
        Me.tabInPart = New System.Windows.Forms.TabPage()
        Me.gvIN_PART = New BCCAS.Data.GridView()
        Me.XML_VBK_IN_PART_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D101 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D102 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D103 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PARTNER_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.gbMainInPart = New System.Windows.Forms.GroupBox()
        Me.txtD103 = New System.Windows.Forms.Label()
        Me.txtD102 = New System.Windows.Forms.Label()
        Me.txtD101 = New System.Windows.Forms.Label()
        Me.txtD101_DESC = New System.Windows.Forms.Label()
        Me.txtD103_DESC = New System.Windows.Forms.Label()
        Me.txtD102_DESC = New System.Windows.Forms.Label()
        Me.tabDogovor = New System.Windows.Forms.TabPage()
        Me.cbD107 = New System.Windows.Forms.ComboBox()
        Me.tbD109 = New System.Windows.Forms.MaskedTextBox()
        Me.tbD105 = New System.Windows.Forms.MaskedTextBox()
        Me.txtD106 = New System.Windows.Forms.Label()
        Me.txtD109 = New System.Windows.Forms.Label()
        Me.tbD108 = New System.Windows.Forms.TextBox()
        Me.txtD108 = New System.Windows.Forms.Label()
        Me.txtD107 = New System.Windows.Forms.Label()
        Me.txtD105 = New System.Windows.Forms.Label()
        Me.tbD104 = New System.Windows.Forms.TextBox()
        Me.txtD104 = New System.Windows.Forms.Label()
        Me.cbD112 = New System.Windows.Forms.ComboBox()
        Me.txtD112 = New System.Windows.Forms.Label()
        Me.tbD111 = New System.Windows.Forms.TextBox()
        Me.tbD110 = New System.Windows.Forms.TextBox()
        Me.txtD110 = New System.Windows.Forms.Label()
        Me.txtD111 = New System.Windows.Forms.Label()
        Me.tabTransh = New System.Windows.Forms.TabPage()
        Me.gvTRANSH = New BCCAS.Data.GridView()
        Me.XML_VBK_TRANSH_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D113 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D114 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D115 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D116 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D117 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.txtTransh = New System.Windows.Forms.Label()
        Me.tabPsPerevod = New System.Windows.Forms.TabPage()
        Me.gvPS_PEREVOD = New BCCAS.Data.GridView()
        Me.XML_VBK_PS_PEREVOD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D119 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D120 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D121 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D122 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabPsMod = New System.Windows.Forms.TabPage()
        Me.gvPS_MOD = New BCCAS.Data.GridView()
        Me.XML_VBK_PS_MOD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D123 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D124 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D125 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.D126 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TIP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabPasport0 = New System.Windows.Forms.TabPage()
        Me.tbPasport0 = New System.Windows.Forms.TextBox()
        Me.txtPasport0 = New System.Windows.Forms.Label()
        Me.tab71_72 = New System.Windows.Forms.TabPage()
        Me.tbD128 = New System.Windows.Forms.TextBox()
        Me.tbD131 = New System.Windows.Forms.TextBox()
        Me.txt7_2 = New System.Windows.Forms.Label()
        Me.tbD130 = New System.Windows.Forms.TextBox()
        Me.txtD130 = New System.Windows.Forms.Label()
        Me.txtD129 = New System.Windows.Forms.Label()
        Me.tbD129 = New System.Windows.Forms.TextBox()
        Me.txtD128 = New System.Windows.Forms.Label()
        Me.tbD127 = New System.Windows.Forms.TextBox()
        Me.txtD127 = New System.Windows.Forms.Label()
        Me.txt7_1 = New System.Windows.Forms.Label()
        Me.tab73 = New System.Windows.Forms.TabPage()
        Me.tbD132 = New System.Windows.Forms.TextBox()
        Me.txt7_3 = New System.Windows.Forms.Label()
        Me.tbD133 = New System.Windows.Forms.TextBox()
        Me.txtD133 = New System.Windows.Forms.Label()
        Me.txtD132 = New System.Windows.Forms.Label()
        Me.tab81_82 = New System.Windows.Forms.TabPage()
        Me.tbGR12 = New System.Windows.Forms.TextBox()
        Me.tbGR11 = New System.Windows.Forms.TextBox()
        Me.txtGR12 = New System.Windows.Forms.Label()
        Me.txtGR11 = New System.Windows.Forms.Label()
        Me.txt8_2 = New System.Windows.Forms.Label()
        Me.txt8_1 = New System.Windows.Forms.Label()
        Me.gvGRAF_VOZVR = New BCCAS.Data.GridView()
        Me.XML_VBK_GRAF_VOZVR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D135 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D136 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D137 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D138 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D139 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D140 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tab83_84 = New System.Windows.Forms.TabPage()
        Me.txtInvest = New System.Windows.Forms.Label()
        Me.tbInvest = New System.Windows.Forms.TextBox()
        Me.txtSum = New System.Windows.Forms.Label()
        Me.txt8_4 = New System.Windows.Forms.Label()
        Me.txt8_3 = New System.Windows.Forms.Label()
        Me.tbSum = New System.Windows.Forms.TextBox()
        Me.tab85 = New System.Windows.Forms.TabPage()
        Me.gvZAIM = New BCCAS.Data.GridView()
        Me.XML_VBK_ZAIM_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D142 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D143 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D144 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D145 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.txt8_5 = New System.Windows.Forms.Label()
        Me.tabOplata = New System.Windows.Forms.TabPage()
        Me.gvOPLATA = New BCCAS.Data.GridView()
        Me.D201 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D202 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D203 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D204 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D205 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D206 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D207 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D208 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D209 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D210 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D211 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D298 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPLATA_REGN0 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPLATA_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_OPLATA_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabSprConfirm = New System.Windows.Forms.TabPage()
        Me.gvSPR_CONFIRM = New BCCAS.Data.GridView()
        Me.D301 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D302 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D303 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D304 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D305 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D306 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D307 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D308 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D309 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D398 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_REGN0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SPR_CONFIRM_DATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.XML_VBK_SPR_CONFIRM_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabPS_7 = New System.Windows.Forms.TabPage()
        Me.tbKBDate2 = New System.Windows.Forms.MaskedTextBox()
        Me.tbKBDate1 = New System.Windows.Forms.MaskedTextBox()
        Me.cbKBPr2 = New System.Windows.Forms.ComboBox()
        Me.txtPS7_KB2 = New System.Windows.Forms.Label()
        Me.cbKBPr1 = New System.Windows.Forms.ComboBox()
        Me.txtPS7_KB1 = New System.Windows.Forms.Label()
        Me.tabR_IV = New System.Windows.Forms.TabPage()
        Me.gvZADOL = New BCCAS.Data.GridView()
        Me.D401 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D402 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D403 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D404 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D405 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D406 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D407 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RIV_REGN0 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RIV_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_RIV_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.gbPS.SuspendLayout()
        Me.tabs.SuspendLayout()
        Me.tabResident.SuspendLayout()
        Me.tabInPart.SuspendLayout()
        CType(Me.gvIN_PART, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMainInPart.SuspendLayout()
        Me.tabDogovor.SuspendLayout()
        Me.tabTransh.SuspendLayout()
        CType(Me.gvTRANSH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPsPerevod.SuspendLayout()
        CType(Me.gvPS_PEREVOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPsMod.SuspendLayout()
        CType(Me.gvPS_MOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPasport0.SuspendLayout()
        Me.tab71_72.SuspendLayout()
        Me.tab73.SuspendLayout()
        Me.tab81_82.SuspendLayout()
        CType(Me.gvGRAF_VOZVR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab83_84.SuspendLayout()
        Me.tab85.SuspendLayout()
        CType(Me.gvZAIM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOplata.SuspendLayout()
        CType(Me.gvOPLATA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSprConfirm.SuspendLayout()
        CType(Me.gvSPR_CONFIRM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPS_7.SuspendLayout()
        Me.tabR_IV.SuspendLayout()
        CType(Me.gvZADOL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDate
        '
        Me.txtDate.AutoSize = True
        Me.txtDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtDate.Location = New System.Drawing.Point(12, 48)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(148, 16)
        Me.txtDate.TabIndex = 0
        Me.txtDate.Text = "Паспорт сделки от"
        '
        'txtPassportN
        '
        Me.txtPassportN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassportN.AutoSize = True
        Me.txtPassportN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportN.Location = New System.Drawing.Point(374, 48)
        Me.txtPassportN.Name = "txtPassportN"
        Me.txtPassportN.Size = New System.Drawing.Size(23, 16)
        Me.txtPassportN.TabIndex = 4
        Me.txtPassportN.Text = "№"
        '
        'txtPassportSep1
        '
        Me.txtPassportSep1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassportSep1.AutoSize = True
        Me.txtPassportSep1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportSep1.Location = New System.Drawing.Point(493, 48)
        Me.txtPassportSep1.Name = "txtPassportSep1"
        Me.txtPassportSep1.Size = New System.Drawing.Size(13, 16)
        Me.txtPassportSep1.TabIndex = 6
        Me.txtPassportSep1.Text = "/"
        '
        'txtPassportSep2
        '
        Me.txtPassportSep2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassportSep2.AutoSize = True
        Me.txtPassportSep2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportSep2.Location = New System.Drawing.Point(572, 48)
        Me.txtPassportSep2.Name = "txtPassportSep2"
        Me.txtPassportSep2.Size = New System.Drawing.Size(13, 16)
        Me.txtPassportSep2.TabIndex = 8
        Me.txtPassportSep2.Text = "/"
        '
        'txtPassportSep3
        '
        Me.txtPassportSep3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassportSep3.AutoSize = True
        Me.txtPassportSep3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportSep3.Location = New System.Drawing.Point(650, 48)
        Me.txtPassportSep3.Name = "txtPassportSep3"
        Me.txtPassportSep3.Size = New System.Drawing.Size(13, 16)
        Me.txtPassportSep3.TabIndex = 9
        Me.txtPassportSep3.Text = "/"
        '
        'txtPassportSep4
        '
        Me.txtPassportSep4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassportSep4.AutoSize = True
        Me.txtPassportSep4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportSep4.Location = New System.Drawing.Point(718, 48)
        Me.txtPassportSep4.Name = "txtPassportSep4"
        Me.txtPassportSep4.Size = New System.Drawing.Size(13, 16)
        Me.txtPassportSep4.TabIndex = 10
        Me.txtPassportSep4.Text = "/"
        '
        'cbPasport_20
        '
        Me.cbPasport_20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPasport_20.DisplayMember = "KOD"
        Me.cbPasport_20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPasport_20.DropDownWidth = 43
        Me.cbPasport_20.Enabled = False
        Me.cbPasport_20.FormattingEnabled = True
        Me.cbPasport_20.Location = New System.Drawing.Point(669, 46)
        Me.cbPasport_20.Name = "cbPasport_20"
        Me.cbPasport_20.Size = New System.Drawing.Size(43, 21)
        Me.cbPasport_20.TabIndex = 6
        Me.cbPasport_20.ValueMember = "KOD"
        '
        'cbPasport_22
        '
        Me.cbPasport_22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPasport_22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPasport_22.Enabled = False
        Me.cbPasport_22.FormattingEnabled = True
        Me.cbPasport_22.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cbPasport_22.Location = New System.Drawing.Point(737, 46)
        Me.cbPasport_22.Name = "cbPasport_22"
        Me.cbPasport_22.Size = New System.Drawing.Size(43, 21)
        Me.cbPasport_22.TabIndex = 7
        '
        'txtBank
        '
        Me.txtBank.AutoSize = True
        Me.txtBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtBank.Location = New System.Drawing.Point(12, 12)
        Me.txtBank.Name = "txtBank"
        Me.txtBank.Size = New System.Drawing.Size(302, 16)
        Me.txtBank.TabIndex = 14
        Me.txtBank.Text = "Наименование банка, оформившего ПС"
        '
        'tbPasport_1
        '
        Me.tbPasport_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPasport_1.HidePromptOnLeave = True
        Me.tbPasport_1.Location = New System.Drawing.Point(406, 47)
        Me.tbPasport_1.Mask = "000000>A0"
        Me.tbPasport_1.Name = "tbPasport_1"
        Me.tbPasport_1.ReadOnly = True
        Me.tbPasport_1.ResetOnPrompt = False
        Me.tbPasport_1.ResetOnSpace = False
        Me.tbPasport_1.Size = New System.Drawing.Size(81, 20)
        Me.tbPasport_1.TabIndex = 3
        Me.tbPasport_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(679, 567)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(102, 31)
        Me.bCancel.TabIndex = 23
        Me.bCancel.Text = "Закрыть"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'tbBank
        '
        Me.tbBank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBank.Location = New System.Drawing.Point(329, 10)
        Me.tbBank.MaxLength = 600
        Me.tbBank.Name = "tbBank"
        Me.tbBank.ReadOnly = True
        Me.tbBank.Size = New System.Drawing.Size(451, 20)
        Me.tbBank.TabIndex = 1
        Me.tbBank.Text = "АКБ ""Образец"" (АО)"
        '
        'tbPasport_2
        '
        Me.tbPasport_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPasport_2.HidePromptOnLeave = True
        Me.tbPasport_2.Location = New System.Drawing.Point(512, 47)
        Me.tbPasport_2.Mask = "0000"
        Me.tbPasport_2.Name = "tbPasport_2"
        Me.tbPasport_2.ReadOnly = True
        Me.tbPasport_2.ResetOnPrompt = False
        Me.tbPasport_2.ResetOnSpace = False
        Me.tbPasport_2.Size = New System.Drawing.Size(53, 20)
        Me.tbPasport_2.TabIndex = 4
        Me.tbPasport_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbPasport_3
        '
        Me.tbPasport_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPasport_3.AsciiOnly = True
        Me.tbPasport_3.HidePromptOnLeave = True
        Me.tbPasport_3.Location = New System.Drawing.Point(591, 47)
        Me.tbPasport_3.Mask = ">AA00"
        Me.tbPasport_3.Name = "tbPasport_3"
        Me.tbPasport_3.ReadOnly = True
        Me.tbPasport_3.ResetOnPrompt = False
        Me.tbPasport_3.ResetOnSpace = False
        Me.tbPasport_3.Size = New System.Drawing.Size(53, 20)
        Me.tbPasport_3.TabIndex = 5
        Me.tbPasport_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbDate
        '
        Me.tbDate.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbDate.HidePromptOnLeave = True
        Me.tbDate.Location = New System.Drawing.Point(188, 47)
        Me.tbDate.Mask = "00\/00\/0000"
        Me.tbDate.Name = "tbDate"
        Me.tbDate.ReadOnly = True
        Me.tbDate.Size = New System.Drawing.Size(122, 20)
        Me.tbDate.TabIndex = 2
        Me.tbDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'toolTip
        '
        Me.toolTip.AutoPopDelay = 10000
        Me.toolTip.InitialDelay = 500
        Me.toolTip.ReshowDelay = 100
        '
        'gbPS
        '
        Me.gbPS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPS.Controls.Add(Me.txtR1234)
        Me.gbPS.Controls.Add(Me.cbR1234)
        Me.gbPS.Controls.Add(Me.tabs)
        Me.gbPS.Location = New System.Drawing.Point(16, 90)
        Me.gbPS.Name = "gbPS"
        Me.gbPS.Size = New System.Drawing.Size(764, 454)
        Me.gbPS.TabIndex = 8
        Me.gbPS.TabStop = False
        '
        'txtR1234
        '
        Me.txtR1234.AutoSize = True
        Me.txtR1234.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtR1234.Location = New System.Drawing.Point(6, 21)
        Me.txtR1234.Name = "txtR1234"
        Me.txtR1234.Size = New System.Drawing.Size(170, 13)
        Me.txtR1234.TabIndex = 32
        Me.txtR1234.Text = "Укажите раздел для просмотра"
        '
        'cbR1234
        '
        Me.cbR1234.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbR1234.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbR1234.FormattingEnabled = True
        Me.cbR1234.Items.AddRange(New Object() {"ПС.  Справочная информация", "ВБК. Раздел I. Сведения из ПС", "ВБК. Раздел II. Сведения о платежах", "ВБК. Раздел III. Сведения об исполнении обязательств по основному долгу по иным осно" &
                        "ваниям", "ВБК. Раздел IV. Расчет задолженности по основному долгу"})
        Me.cbR1234.Location = New System.Drawing.Point(223, 18)
        Me.cbR1234.Name = "cbR1234"
        Me.cbR1234.Size = New System.Drawing.Size(531, 21)
        Me.cbR1234.TabIndex = 0
        '
        'tabs
        '
        Me.tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabs.Controls.Add(Me.tabResident)
        Me.tabs.Controls.Add(Me.tabInPart)
        Me.tabs.Controls.Add(Me.tabDogovor)
        Me.tabs.Controls.Add(Me.tabTransh)
        Me.tabs.Controls.Add(Me.tabPsPerevod)
        Me.tabs.Controls.Add(Me.tabPsMod)
        Me.tabs.Controls.Add(Me.tabPasport0)
        Me.tabs.Controls.Add(Me.tab71_72)
        Me.tabs.Controls.Add(Me.tab73)
        Me.tabs.Controls.Add(Me.tab81_82)
        Me.tabs.Controls.Add(Me.tab83_84)
        Me.tabs.Controls.Add(Me.tab85)
        Me.tabs.Controls.Add(Me.tabOplata)
        Me.tabs.Controls.Add(Me.tabSprConfirm)
        Me.tabs.Controls.Add(Me.tabPS_7)
        Me.tabs.Controls.Add(Me.tabR_IV)
        Me.tabs.HotTrack = True
        Me.tabs.Location = New System.Drawing.Point(7, 45)
        Me.tabs.Multiline = True
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(751, 403)
        Me.tabs.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tabs.TabIndex = 1
        '
        'tabResident
        '
        Me.tabResident.Controls.Add(Me.tbRegDate)
        Me.tabResident.Controls.Add(Me.txtRegDate)
        Me.tabResident.Controls.Add(Me.tbKpp)
        Me.tabResident.Controls.Add(Me.tbInn)
        Me.tabResident.Controls.Add(Me.tbRegNum)
        Me.tabResident.Controls.Add(Me.txtInnKppSep)
        Me.tabResident.Controls.Add(Me.tbInnKpp)
        Me.tabResident.Controls.Add(Me.txtRegNum)
        Me.tabResident.Controls.Add(Me.tbOfis)
        Me.tabResident.Controls.Add(Me.txtOfis)
        Me.tabResident.Controls.Add(Me.tbKorpus)
        Me.tabResident.Controls.Add(Me.txtKorpus)
        Me.tabResident.Controls.Add(Me.tbDom)
        Me.tabResident.Controls.Add(Me.txtDom)
        Me.tabResident.Controls.Add(Me.tbNPunkt)
        Me.tabResident.Controls.Add(Me.txtNPunkt)
        Me.tabResident.Controls.Add(Me.tbUlica)
        Me.tabResident.Controls.Add(Me.txtUlica)
        Me.tabResident.Controls.Add(Me.tbGorod)
        Me.tabResident.Controls.Add(Me.txtGorod)
        Me.tabResident.Controls.Add(Me.tbRajon)
        Me.tabResident.Controls.Add(Me.txtRajon)
        Me.tabResident.Controls.Add(Me.tbSubject)
        Me.tabResident.Controls.Add(Me.txtSubject)
        Me.tabResident.Controls.Add(Me.tbResident)
        Me.tabResident.Controls.Add(Me.txtResident)
        Me.tabResident.Location = New System.Drawing.Point(4, 112)
        Me.tabResident.Name = "tabResident"
        Me.tabResident.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResident.Size = New System.Drawing.Size(743, 287)
        Me.tabResident.TabIndex = 0
        Me.tabResident.Text = "1. Сведения о резиденте"
        Me.tabResident.UseVisualStyleBackColor = True
        '
        'tbRegDate
        '
        Me.tbRegDate.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbRegDate.HidePromptOnLeave = True
        Me.tbRegDate.Location = New System.Drawing.Point(522, 169)
        Me.tbRegDate.Mask = "00\/00\/0000"
        Me.tbRegDate.Name = "tbRegDate"
        Me.tbRegDate.ReadOnly = True
        Me.tbRegDate.Size = New System.Drawing.Size(97, 20)
        Me.tbRegDate.TabIndex = 35
        Me.tbRegDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRegDate
        '
        Me.txtRegDate.AutoSize = True
        Me.txtRegDate.Location = New System.Drawing.Point(286, 172)
        Me.txtRegDate.Name = "txtRegDate"
        Me.txtRegDate.Size = New System.Drawing.Size(193, 13)
        Me.txtRegDate.TabIndex = 36
        Me.txtRegDate.Text = "Дата внесения записи в гос. реестр"
        '
        'tbKpp
        '
        Me.tbKpp.HidePromptOnLeave = True
        Me.tbKpp.Location = New System.Drawing.Point(259, 195)
        Me.tbKpp.Name = "tbKpp"
        Me.tbKpp.ReadOnly = True
        Me.tbKpp.Size = New System.Drawing.Size(79, 20)
        Me.tbKpp.TabIndex = 41
        '
        'tbInn
        '
        Me.tbInn.HidePromptOnLeave = True
        Me.tbInn.Location = New System.Drawing.Point(114, 195)
        Me.tbInn.Name = "tbInn"
        Me.tbInn.ReadOnly = True
        Me.tbInn.Size = New System.Drawing.Size(120, 20)
        Me.tbInn.TabIndex = 40
        '
        'tbRegNum
        '
        Me.tbRegNum.HidePromptOnLeave = True
        Me.tbRegNum.Location = New System.Drawing.Point(114, 169)
        Me.tbRegNum.Name = "tbRegNum"
        Me.tbRegNum.ReadOnly = True
        Me.tbRegNum.Size = New System.Drawing.Size(120, 20)
        Me.tbRegNum.TabIndex = 31
        '
        'txtInnKppSep
        '
        Me.txtInnKppSep.AutoSize = True
        Me.txtInnKppSep.Location = New System.Drawing.Point(241, 198)
        Me.txtInnKppSep.Name = "txtInnKppSep"
        Me.txtInnKppSep.Size = New System.Drawing.Size(12, 13)
        Me.txtInnKppSep.TabIndex = 23
        Me.txtInnKppSep.Text = "/"
        '
        'tbInnKpp
        '
        Me.tbInnKpp.AutoSize = True
        Me.tbInnKpp.Location = New System.Drawing.Point(6, 198)
        Me.tbInnKpp.Name = "tbInnKpp"
        Me.tbInnKpp.Size = New System.Drawing.Size(65, 13)
        Me.tbInnKpp.TabIndex = 21
        Me.tbInnKpp.Text = "ИНН / КПП"
        '
        'txtRegNum
        '
        Me.txtRegNum.AutoSize = True
        Me.txtRegNum.Location = New System.Drawing.Point(6, 172)
        Me.txtRegNum.Name = "txtRegNum"
        Me.txtRegNum.Size = New System.Drawing.Size(36, 13)
        Me.txtRegNum.TabIndex = 18
        Me.txtRegNum.Text = "ОГРН"
        '
        'tbOfis
        '
        Me.tbOfis.Location = New System.Drawing.Point(634, 129)
        Me.tbOfis.MaxLength = 100
        Me.tbOfis.Name = "tbOfis"
        Me.tbOfis.ReadOnly = True
        Me.tbOfis.Size = New System.Drawing.Size(95, 20)
        Me.tbOfis.TabIndex = 17
        '
        'txtOfis
        '
        Me.txtOfis.AutoSize = True
        Me.txtOfis.Location = New System.Drawing.Point(537, 132)
        Me.txtOfis.Name = "txtOfis"
        Me.txtOfis.Size = New System.Drawing.Size(91, 13)
        Me.txtOfis.TabIndex = 16
        Me.txtOfis.Text = "Офис (квартира)"
        '
        'tbKorpus
        '
        Me.tbKorpus.Location = New System.Drawing.Point(391, 129)
        Me.tbKorpus.MaxLength = 100
        Me.tbKorpus.Name = "tbKorpus"
        Me.tbKorpus.ReadOnly = True
        Me.tbKorpus.Size = New System.Drawing.Size(95, 20)
        Me.tbKorpus.TabIndex = 15
        '
        'txtKorpus
        '
        Me.txtKorpus.AutoSize = True
        Me.txtKorpus.Location = New System.Drawing.Point(286, 132)
        Me.txtKorpus.Name = "txtKorpus"
        Me.txtKorpus.Size = New System.Drawing.Size(99, 13)
        Me.txtKorpus.TabIndex = 14
        Me.txtKorpus.Text = "Корпус (строение)"
        '
        'tbDom
        '
        Me.tbDom.Location = New System.Drawing.Point(139, 129)
        Me.tbDom.MaxLength = 100
        Me.tbDom.Name = "tbDom"
        Me.tbDom.ReadOnly = True
        Me.tbDom.Size = New System.Drawing.Size(95, 20)
        Me.tbDom.TabIndex = 14
        '
        'txtDom
        '
        Me.txtDom.AutoSize = True
        Me.txtDom.Location = New System.Drawing.Point(6, 132)
        Me.txtDom.Name = "txtDom"
        Me.txtDom.Size = New System.Drawing.Size(127, 13)
        Me.txtDom.TabIndex = 12
        Me.txtDom.Text = "Номер дома (владение)"
        '
        'tbNPunkt
        '
        Me.tbNPunkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNPunkt.Location = New System.Drawing.Point(522, 77)
        Me.tbNPunkt.MaxLength = 100
        Me.tbNPunkt.Name = "tbNPunkt"
        Me.tbNPunkt.ReadOnly = True
        Me.tbNPunkt.Size = New System.Drawing.Size(207, 20)
        Me.tbNPunkt.TabIndex = 11
        '
        'txtNPunkt
        '
        Me.txtNPunkt.AutoSize = True
        Me.txtNPunkt.Location = New System.Drawing.Point(388, 80)
        Me.txtNPunkt.Name = "txtNPunkt"
        Me.txtNPunkt.Size = New System.Drawing.Size(102, 13)
        Me.txtNPunkt.TabIndex = 10
        Me.txtNPunkt.Text = "Населенный пункт"
        '
        'tbUlica
        '
        Me.tbUlica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbUlica.Location = New System.Drawing.Point(114, 103)
        Me.tbUlica.MaxLength = 500
        Me.tbUlica.Name = "tbUlica"
        Me.tbUlica.ReadOnly = True
        Me.tbUlica.Size = New System.Drawing.Size(615, 20)
        Me.tbUlica.TabIndex = 13
        '
        'txtUlica
        '
        Me.txtUlica.AutoSize = True
        Me.txtUlica.Location = New System.Drawing.Point(6, 106)
        Me.txtUlica.Name = "txtUlica"
        Me.txtUlica.Size = New System.Drawing.Size(39, 13)
        Me.txtUlica.TabIndex = 8
        Me.txtUlica.Text = "Улица"
        '
        'tbGorod
        '
        Me.tbGorod.Location = New System.Drawing.Point(114, 77)
        Me.tbGorod.MaxLength = 100
        Me.tbGorod.Name = "tbGorod"
        Me.tbGorod.ReadOnly = True
        Me.tbGorod.Size = New System.Drawing.Size(246, 20)
        Me.tbGorod.TabIndex = 7
        '
        'txtGorod
        '
        Me.txtGorod.AutoSize = True
        Me.txtGorod.Location = New System.Drawing.Point(6, 80)
        Me.txtGorod.Name = "txtGorod"
        Me.txtGorod.Size = New System.Drawing.Size(37, 13)
        Me.txtGorod.TabIndex = 6
        Me.txtGorod.Text = "Город"
        '
        'tbRajon
        '
        Me.tbRajon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRajon.Location = New System.Drawing.Point(522, 51)
        Me.tbRajon.MaxLength = 100
        Me.tbRajon.Name = "tbRajon"
        Me.tbRajon.ReadOnly = True
        Me.tbRajon.Size = New System.Drawing.Size(207, 20)
        Me.tbRajon.TabIndex = 5
        '
        'txtRajon
        '
        Me.txtRajon.AutoSize = True
        Me.txtRajon.Location = New System.Drawing.Point(388, 54)
        Me.txtRajon.Name = "txtRajon"
        Me.txtRajon.Size = New System.Drawing.Size(38, 13)
        Me.txtRajon.TabIndex = 4
        Me.txtRajon.Text = "Район"
        '
        'tbSubject
        '
        Me.tbSubject.Location = New System.Drawing.Point(114, 51)
        Me.tbSubject.MaxLength = 100
        Me.tbSubject.Name = "tbSubject"
        Me.tbSubject.ReadOnly = True
        Me.tbSubject.Size = New System.Drawing.Size(246, 20)
        Me.tbSubject.TabIndex = 3
        '
        'txtSubject
        '
        Me.txtSubject.AutoSize = True
        Me.txtSubject.Location = New System.Drawing.Point(6, 54)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(70, 13)
        Me.txtSubject.TabIndex = 2
        Me.txtSubject.Text = "Субъект РФ"
        '
        'tbResident
        '
        Me.tbResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbResident.Location = New System.Drawing.Point(114, 11)
        Me.tbResident.MaxLength = 600
        Me.tbResident.Name = "tbResident"
        Me.tbResident.ReadOnly = True
        Me.tbResident.Size = New System.Drawing.Size(615, 20)
        Me.tbResident.TabIndex = 1
        '
        'txtResident
        '
        Me.txtResident.AutoSize = True
        Me.txtResident.Location = New System.Drawing.Point(6, 14)
        Me.txtResident.Name = "txtResident"
        Me.txtResident.Size = New System.Drawing.Size(83, 13)
        Me.txtResident.TabIndex = 0
        Me.txtResident.Text = "Наименование"
        '
        'tabInPart
        '
        Me.tabInPart.Controls.Add(Me.gvIN_PART)
        Me.tabInPart.Controls.Add(Me.gbMainInPart)
        Me.tabInPart.Location = New System.Drawing.Point(4, 112)
        Me.tabInPart.Name = "tabInPart"
        Me.tabInPart.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInPart.Size = New System.Drawing.Size(743, 287)
        Me.tabInPart.TabIndex = 1
        Me.tabInPart.Text = "2. Реквизиты нерезидента (нерезидентов)"
        Me.tabInPart.UseVisualStyleBackColor = True
        '
        'gvIN_PART
        '
        Me.gvIN_PART.AllowUserToAddRows = False
        Me.gvIN_PART.AllowUserToDeleteRows = False
        Me.gvIN_PART.AllowUserToOrderColumns = True
        Me.gvIN_PART.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gvIN_PART.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gvIN_PART.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvIN_PART.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvIN_PART.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvIN_PART.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gvIN_PART.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvIN_PART.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_IN_PART_ID, Me.D101, Me.D102, Me.D103, Me.PARTNER_ID})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvIN_PART.DefaultCellStyle = DataGridViewCellStyle3
        Me.gvIN_PART.Legend = Nothing
        Me.gvIN_PART.Location = New System.Drawing.Point(7, 151)
        Me.gvIN_PART.Name = "gvIN_PART"
        Me.gvIN_PART.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvIN_PART.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gvIN_PART.RowHeadersWidth = 50
        Me.gvIN_PART.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvIN_PART.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gvIN_PART.RowsNumbering = True
        Me.gvIN_PART.RowTemplate.Height = 19
        Me.gvIN_PART.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvIN_PART.Size = New System.Drawing.Size(730, 133)
        Me.gvIN_PART.TabIndex = 0
        '
        'XML_VBK_IN_PART_ID
        '
        Me.XML_VBK_IN_PART_ID.AllowUserToSee = False
        Me.XML_VBK_IN_PART_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_IN_PART_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_IN_PART_ID.DataPropertyName = "XML_VBK_IN_PART_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_IN_PART_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.XML_VBK_IN_PART_ID.HeaderText = "XML_VBK_IN_PART_ID"
        Me.XML_VBK_IN_PART_ID.IsPrimaryKey = True
        Me.XML_VBK_IN_PART_ID.Name = "XML_VBK_IN_PART_ID"
        Me.XML_VBK_IN_PART_ID.ReadOnly = True
        Me.XML_VBK_IN_PART_ID.Visible = False
        '
        'D101
        '
        Me.D101.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.D101.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D101.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D101.DataPropertyName = "D101"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D101.DefaultCellStyle = DataGridViewCellStyle7
        Me.D101.FillWeight = 358.0!
        Me.D101.HeaderText = "Наименование"
        Me.D101.Name = "D101"
        Me.D101.ReadOnly = True
        Me.D101.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D102
        '
        Me.D102.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.D102.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D102.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D102.DataPropertyName = "D102"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D102.DefaultCellStyle = DataGridViewCellStyle8
        Me.D102.FillWeight = 214.0!
        Me.D102.HeaderText = "Наименование страны"
        Me.D102.Name = "D102"
        Me.D102.ReadOnly = True
        Me.D102.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D103
        '
        Me.D103.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.D103.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D103.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D103.DataPropertyName = "D103"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D103.DefaultCellStyle = DataGridViewCellStyle9
        Me.D103.FillWeight = 72.0!
        Me.D103.HeaderText = "Код страны"
        Me.D103.Name = "D103"
        Me.D103.ReadOnly = True
        Me.D103.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PARTNER_ID
        '
        Me.PARTNER_ID.AllowUserToSee = False
        Me.PARTNER_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PARTNER_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PARTNER_ID.DataPropertyName = "PARTNER_ID"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle10
        Me.PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.PARTNER_ID.Name = "PARTNER_ID"
        Me.PARTNER_ID.ReadOnly = True
        Me.PARTNER_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PARTNER_ID.Visible = False
        '
        'gbMainInPart
        '
        Me.gbMainInPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbMainInPart.Controls.Add(Me.txtD103)
        Me.gbMainInPart.Controls.Add(Me.txtD102)
        Me.gbMainInPart.Controls.Add(Me.txtD101)
        Me.gbMainInPart.Controls.Add(Me.txtD101_DESC)
        Me.gbMainInPart.Controls.Add(Me.txtD103_DESC)
        Me.gbMainInPart.Controls.Add(Me.txtD102_DESC)
        Me.gbMainInPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbMainInPart.Location = New System.Drawing.Point(7, 20)
        Me.gbMainInPart.Name = "gbMainInPart"
        Me.gbMainInPart.Size = New System.Drawing.Size(730, 109)
        Me.gbMainInPart.TabIndex = 0
        Me.gbMainInPart.TabStop = False
        Me.gbMainInPart.Text = "Основной (первый) нерезидент"
        '
        'txtD103
        '
        Me.txtD103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtD103.Location = New System.Drawing.Point(142, 77)
        Me.txtD103.Margin = New System.Windows.Forms.Padding(0)
        Me.txtD103.Name = "txtD103"
        Me.txtD103.Size = New System.Drawing.Size(585, 13)
        Me.txtD103.TabIndex = 34
        Me.txtD103.Text = "Код страны"
        '
        'txtD102
        '
        Me.txtD102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtD102.Location = New System.Drawing.Point(142, 51)
        Me.txtD102.Margin = New System.Windows.Forms.Padding(0)
        Me.txtD102.Name = "txtD102"
        Me.txtD102.Size = New System.Drawing.Size(585, 13)
        Me.txtD102.TabIndex = 33
        Me.txtD102.Text = "Наименование страны"
        '
        'txtD101
        '
        Me.txtD101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtD101.Location = New System.Drawing.Point(142, 25)
        Me.txtD101.Margin = New System.Windows.Forms.Padding(0)
        Me.txtD101.Name = "txtD101"
        Me.txtD101.Size = New System.Drawing.Size(585, 13)
        Me.txtD101.TabIndex = 32
        Me.txtD101.Text = "Наименование"
        '
        'txtD101_DESC
        '
        Me.txtD101_DESC.AutoSize = True
        Me.txtD101_DESC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD101_DESC.Location = New System.Drawing.Point(6, 25)
        Me.txtD101_DESC.Name = "txtD101_DESC"
        Me.txtD101_DESC.Size = New System.Drawing.Size(83, 13)
        Me.txtD101_DESC.TabIndex = 6
        Me.txtD101_DESC.Text = "Наименование"
        '
        'txtD103_DESC
        '
        Me.txtD103_DESC.AutoSize = True
        Me.txtD103_DESC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD103_DESC.Location = New System.Drawing.Point(6, 77)
        Me.txtD103_DESC.Name = "txtD103_DESC"
        Me.txtD103_DESC.Size = New System.Drawing.Size(66, 13)
        Me.txtD103_DESC.TabIndex = 4
        Me.txtD103_DESC.Text = "Код страны"
        '
        'txtD102_DESC
        '
        Me.txtD102_DESC.AutoSize = True
        Me.txtD102_DESC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD102_DESC.Location = New System.Drawing.Point(6, 51)
        Me.txtD102_DESC.Name = "txtD102_DESC"
        Me.txtD102_DESC.Size = New System.Drawing.Size(123, 13)
        Me.txtD102_DESC.TabIndex = 1
        Me.txtD102_DESC.Text = "Наименование страны"
        '
        'tabDogovor
        '
        Me.tabDogovor.Controls.Add(Me.cbD107)
        Me.tabDogovor.Controls.Add(Me.tbD109)
        Me.tabDogovor.Controls.Add(Me.tbD105)
        Me.tabDogovor.Controls.Add(Me.txtD106)
        Me.tabDogovor.Controls.Add(Me.txtD109)
        Me.tabDogovor.Controls.Add(Me.tbD108)
        Me.tabDogovor.Controls.Add(Me.txtD108)
        Me.tabDogovor.Controls.Add(Me.txtD107)
        Me.tabDogovor.Controls.Add(Me.txtD105)
        Me.tabDogovor.Controls.Add(Me.tbD104)
        Me.tabDogovor.Controls.Add(Me.txtD104)
        Me.tabDogovor.Controls.Add(Me.cbD112)
        Me.tabDogovor.Controls.Add(Me.txtD112)
        Me.tabDogovor.Controls.Add(Me.tbD111)
        Me.tabDogovor.Controls.Add(Me.tbD110)
        Me.tabDogovor.Controls.Add(Me.txtD110)
        Me.tabDogovor.Controls.Add(Me.txtD111)
        Me.tabDogovor.Location = New System.Drawing.Point(4, 112)
        Me.tabDogovor.Name = "tabDogovor"
        Me.tabDogovor.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDogovor.Size = New System.Drawing.Size(743, 287)
        Me.tabDogovor.TabIndex = 2
        Me.tabDogovor.Text = "3.1. Общие сведения о кредитном договоре"
        Me.tabDogovor.UseVisualStyleBackColor = True
        '
        'cbD107
        '
        Me.cbD107.Enabled = False
        Me.cbD107.Location = New System.Drawing.Point(108, 66)
        Me.cbD107.Name = "cbD107"
        Me.cbD107.Size = New System.Drawing.Size(97, 21)
        Me.cbD107.TabIndex = 3
        '
        'tbD109
        '
        Me.tbD109.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbD109.HidePromptOnLeave = True
        Me.tbD109.Location = New System.Drawing.Point(316, 136)
        Me.tbD109.Mask = "00\/00\/0000"
        Me.tbD109.Name = "tbD109"
        Me.tbD109.ReadOnly = True
        Me.tbD109.Size = New System.Drawing.Size(97, 20)
        Me.tbD109.TabIndex = 5
        Me.tbD109.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbD105
        '
        Me.tbD105.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbD105.HidePromptOnLeave = True
        Me.tbD105.Location = New System.Drawing.Point(545, 31)
        Me.tbD105.Mask = "00\/00\/0000"
        Me.tbD105.Name = "tbD105"
        Me.tbD105.ReadOnly = True
        Me.tbD105.Size = New System.Drawing.Size(97, 20)
        Me.tbD105.TabIndex = 2
        Me.tbD105.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtD106
        '
        Me.txtD106.AutoSize = True
        Me.txtD106.Location = New System.Drawing.Point(220, 69)
        Me.txtD106.Name = "txtD106"
        Me.txtD106.Size = New System.Drawing.Size(125, 13)
        Me.txtD106.TabIndex = 72
        Me.txtD106.Text = "Наименование валюты"
        '
        'txtD109
        '
        Me.txtD109.AutoSize = True
        Me.txtD109.Location = New System.Drawing.Point(7, 139)
        Me.txtD109.Name = "txtD109"
        Me.txtD109.Size = New System.Drawing.Size(303, 13)
        Me.txtD109.TabIndex = 71
        Me.txtD109.Text = "Дата завершения исполнения обязательств по контракту"
        '
        'tbD108
        '
        Me.tbD108.Location = New System.Drawing.Point(108, 101)
        Me.tbD108.Name = "tbD108"
        Me.tbD108.ReadOnly = True
        Me.tbD108.Size = New System.Drawing.Size(161, 20)
        Me.tbD108.TabIndex = 4
        '
        'txtD108
        '
        Me.txtD108.AutoSize = True
        Me.txtD108.Location = New System.Drawing.Point(7, 104)
        Me.txtD108.Name = "txtD108"
        Me.txtD108.Size = New System.Drawing.Size(96, 13)
        Me.txtD108.TabIndex = 69
        Me.txtD108.Text = "Сумма контракта"
        '
        'txtD107
        '
        Me.txtD107.AutoSize = True
        Me.txtD107.Location = New System.Drawing.Point(7, 69)
        Me.txtD107.Name = "txtD107"
        Me.txtD107.Size = New System.Drawing.Size(68, 13)
        Me.txtD107.TabIndex = 68
        Me.txtD107.Text = "Код валюты"
        '
        'txtD105
        '
        Me.txtD105.AutoSize = True
        Me.txtD105.Location = New System.Drawing.Point(506, 34)
        Me.txtD105.Name = "txtD105"
        Me.txtD105.Size = New System.Drawing.Size(33, 13)
        Me.txtD105.TabIndex = 67
        Me.txtD105.Text = "Дата"
        '
        'tbD104
        '
        Me.tbD104.Location = New System.Drawing.Point(108, 31)
        Me.tbD104.Name = "tbD104"
        Me.tbD104.ReadOnly = True
        Me.tbD104.Size = New System.Drawing.Size(305, 20)
        Me.tbD104.TabIndex = 0
        '
        'txtD104
        '
        Me.txtD104.AutoSize = True
        Me.txtD104.Location = New System.Drawing.Point(7, 34)
        Me.txtD104.Name = "txtD104"
        Me.txtD104.Size = New System.Drawing.Size(41, 13)
        Me.txtD104.TabIndex = 65
        Me.txtD104.Text = "Номер"
        '
        'cbD112
        '
        Me.cbD112.Enabled = False
        Me.cbD112.FormattingEnabled = True
        Me.cbD112.Location = New System.Drawing.Point(474, 259)
        Me.cbD112.Name = "cbD112"
        Me.cbD112.Size = New System.Drawing.Size(168, 21)
        Me.cbD112.TabIndex = 8
        '
        'txtD112
        '
        Me.txtD112.AutoSize = True
        Me.txtD112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD112.Location = New System.Drawing.Point(7, 262)
        Me.txtD112.Name = "txtD112"
        Me.txtD112.Size = New System.Drawing.Size(438, 13)
        Me.txtD112.TabIndex = 54
        Me.txtD112.Text = "Код срока привлечения (предоставления) денежных средств в виде кредита (займа)"
        '
        'tbD111
        '
        Me.tbD111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD111.Location = New System.Drawing.Point(474, 224)
        Me.tbD111.Name = "tbD111"
        Me.tbD111.ReadOnly = True
        Me.tbD111.Size = New System.Drawing.Size(168, 20)
        Me.tbD111.TabIndex = 7
        Me.tbD111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbD110
        '
        Me.tbD110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD110.Location = New System.Drawing.Point(474, 189)
        Me.tbD110.Name = "tbD110"
        Me.tbD110.ReadOnly = True
        Me.tbD110.Size = New System.Drawing.Size(168, 20)
        Me.tbD110.TabIndex = 6
        Me.tbD110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD110
        '
        Me.txtD110.AutoSize = True
        Me.txtD110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD110.Location = New System.Drawing.Point(7, 192)
        Me.txtD110.Name = "txtD110"
        Me.txtD110.Size = New System.Drawing.Size(366, 13)
        Me.txtD110.TabIndex = 51
        Me.txtD110.Text = "Сумма, которая подлежит зачислению на счета в банке - нерезиденте"
        '
        'txtD111
        '
        Me.txtD111.AutoSize = True
        Me.txtD111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD111.Location = New System.Drawing.Point(7, 227)
        Me.txtD111.Name = "txtD111"
        Me.txtD111.Size = New System.Drawing.Size(236, 13)
        Me.txtD111.TabIndex = 50
        Me.txtD111.Text = "Сумма погашения за счет валютной выручки"
        '
        'tabTransh
        '
        Me.tabTransh.Controls.Add(Me.gvTRANSH)
        Me.tabTransh.Controls.Add(Me.txtTransh)
        Me.tabTransh.Location = New System.Drawing.Point(4, 112)
        Me.tabTransh.Name = "tabTransh"
        Me.tabTransh.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTransh.Size = New System.Drawing.Size(743, 287)
        Me.tabTransh.TabIndex = 12
        Me.tabTransh.Text = "3.2. Информация о траншах"
        Me.tabTransh.UseVisualStyleBackColor = True
        '
        'gvTRANSH
        '
        Me.gvTRANSH.AllowUserToAddRows = False
        Me.gvTRANSH.AllowUserToDeleteRows = False
        Me.gvTRANSH.AllowUserToOrderColumns = True
        Me.gvTRANSH.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.LightGray
        Me.gvTRANSH.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.gvTRANSH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvTRANSH.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvTRANSH.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvTRANSH.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.gvTRANSH.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvTRANSH.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_TRANSH_ID, Me.D113, Me.D114, Me.D115, Me.D116, Me.D117})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvTRANSH.DefaultCellStyle = DataGridViewCellStyle13
        Me.gvTRANSH.Legend = Nothing
        Me.gvTRANSH.Location = New System.Drawing.Point(3, 42)
        Me.gvTRANSH.Name = "gvTRANSH"
        Me.gvTRANSH.ReadOnly = True
        Me.gvTRANSH.ResetSettinsOnVersion = "16.0"
        Me.gvTRANSH.RowHeadersWidth = 50
        Me.gvTRANSH.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvTRANSH.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.gvTRANSH.RowsNumbering = True
        Me.gvTRANSH.RowTemplate.Height = 19
        Me.gvTRANSH.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvTRANSH.Size = New System.Drawing.Size(737, 242)
        Me.gvTRANSH.TabIndex = 64
        '
        'XML_VBK_TRANSH_ID
        '
        Me.XML_VBK_TRANSH_ID.AllowUserToSee = False
        Me.XML_VBK_TRANSH_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_TRANSH_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_TRANSH_ID.DataPropertyName = "XML_VBK_TRANSH_ID"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_TRANSH_ID.DefaultCellStyle = DataGridViewCellStyle15
        Me.XML_VBK_TRANSH_ID.HeaderText = "XML_VBK_TRANSH_ID"
        Me.XML_VBK_TRANSH_ID.IsPrimaryKey = True
        Me.XML_VBK_TRANSH_ID.Name = "XML_VBK_TRANSH_ID"
        Me.XML_VBK_TRANSH_ID.ReadOnly = True
        Me.XML_VBK_TRANSH_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.XML_VBK_TRANSH_ID.Visible = False
        '
        'D113
        '
        Me.D113.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D113.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D113.DataPropertyName = "D113"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D113.DefaultCellStyle = DataGridViewCellStyle16
        Me.D113.FillWeight = 120.0!
        Me.D113.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D113.HeaderText = "Наименование валюты кредитного договора"
        Me.D113.Name = "D113"
        Me.D113.ReadOnly = True
        Me.D113.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D113.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D114
        '
        Me.D114.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D114.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D114.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D114.DataPropertyName = "D114"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D114.DefaultCellStyle = DataGridViewCellStyle17
        Me.D114.HeaderText = "Код валюты договора"
        Me.D114.Name = "D114"
        Me.D114.ReadOnly = True
        Me.D114.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D114.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D114.Width = 69
        '
        'D115
        '
        Me.D115.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D115.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D115.DataPropertyName = "D115"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D115.DefaultCellStyle = DataGridViewCellStyle18
        Me.D115.HeaderText = "Сумма транша"
        Me.D115.Name = "D115"
        Me.D115.ReadOnly = True
        Me.D115.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D115.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D116
        '
        Me.D116.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D116.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D116.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D116.DataPropertyName = "D116"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D116.DefaultCellStyle = DataGridViewCellStyle19
        Me.D116.HeaderText = "Код срока привлечения (предоставления) транша"
        Me.D116.Name = "D116"
        Me.D116.ReadOnly = True
        Me.D116.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D116.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D116.Width = 171
        '
        'D117
        '
        Me.D117.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D117.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D117.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D117.DataPropertyName = "D117"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D117.DefaultCellStyle = DataGridViewCellStyle20
        Me.D117.HeaderText = "Ожидаемая дата поступления транша"
        Me.D117.Name = "D117"
        Me.D117.ReadOnly = True
        Me.D117.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D117.Width = 130
        '
        'txtTransh
        '
        Me.txtTransh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTransh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTransh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtTransh.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtTransh.Location = New System.Drawing.Point(0, 13)
        Me.txtTransh.Name = "txtTransh"
        Me.txtTransh.Size = New System.Drawing.Size(741, 23)
        Me.txtTransh.TabIndex = 63
        Me.txtTransh.Text = "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному" &
    " договору"
        Me.txtTransh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabPsPerevod
        '
        Me.tabPsPerevod.Controls.Add(Me.gvPS_PEREVOD)
        Me.tabPsPerevod.Location = New System.Drawing.Point(4, 112)
        Me.tabPsPerevod.Name = "tabPsPerevod"
        Me.tabPsPerevod.Size = New System.Drawing.Size(743, 287)
        Me.tabPsPerevod.TabIndex = 3
        Me.tabPsPerevod.Text = "4. Сведения об оформлении, o переводе и закрытии ПС"
        Me.tabPsPerevod.UseVisualStyleBackColor = True
        '
        'gvPS_PEREVOD
        '
        Me.gvPS_PEREVOD.AllowUserToAddRows = False
        Me.gvPS_PEREVOD.AllowUserToDeleteRows = False
        Me.gvPS_PEREVOD.AllowUserToOrderColumns = True
        Me.gvPS_PEREVOD.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LightGray
        Me.gvPS_PEREVOD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.gvPS_PEREVOD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvPS_PEREVOD.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvPS_PEREVOD.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPS_PEREVOD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.gvPS_PEREVOD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvPS_PEREVOD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_PS_PEREVOD_ID, Me.D119, Me.D120, Me.D121, Me.D122})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvPS_PEREVOD.DefaultCellStyle = DataGridViewCellStyle23
        Me.gvPS_PEREVOD.Legend = Nothing
        Me.gvPS_PEREVOD.Location = New System.Drawing.Point(8, 34)
        Me.gvPS_PEREVOD.Name = "gvPS_PEREVOD"
        Me.gvPS_PEREVOD.ReadOnly = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPS_PEREVOD.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.gvPS_PEREVOD.RowHeadersWidth = 50
        Me.gvPS_PEREVOD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvPS_PEREVOD.RowsDefaultCellStyle = DataGridViewCellStyle25
        Me.gvPS_PEREVOD.RowsNumbering = True
        Me.gvPS_PEREVOD.RowTemplate.Height = 19
        Me.gvPS_PEREVOD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvPS_PEREVOD.Size = New System.Drawing.Size(729, 250)
        Me.gvPS_PEREVOD.TabIndex = 0
        '
        'XML_VBK_PS_PEREVOD_ID
        '
        Me.XML_VBK_PS_PEREVOD_ID.AllowUserToSee = False
        Me.XML_VBK_PS_PEREVOD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_PEREVOD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_PEREVOD_ID.DataPropertyName = "XML_VBK_PS_PEREVOD_ID"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_PEREVOD_ID.DefaultCellStyle = DataGridViewCellStyle26
        Me.XML_VBK_PS_PEREVOD_ID.HeaderText = "XML_VBK_PS_PEREVOD_ID"
        Me.XML_VBK_PS_PEREVOD_ID.IsPrimaryKey = True
        Me.XML_VBK_PS_PEREVOD_ID.Name = "XML_VBK_PS_PEREVOD_ID"
        Me.XML_VBK_PS_PEREVOD_ID.ReadOnly = True
        Me.XML_VBK_PS_PEREVOD_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.XML_VBK_PS_PEREVOD_ID.Visible = False
        '
        'D119
        '
        Me.D119.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D119.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D119.DataPropertyName = "D119"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D119.DefaultCellStyle = DataGridViewCellStyle27
        Me.D119.HeaderText = "Регистрационный номер банка ПС"
        Me.D119.Name = "D119"
        Me.D119.ReadOnly = True
        Me.D119.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D120
        '
        Me.D120.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D120.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D120.DataPropertyName = "D120"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D120.DefaultCellStyle = DataGridViewCellStyle28
        Me.D120.HeaderText = "Дата принятия ПС при его переводе"
        Me.D120.Name = "D120"
        Me.D120.ReadOnly = True
        Me.D120.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D121
        '
        Me.D121.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D121.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D121.DataPropertyName = "D121"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D121.DefaultCellStyle = DataGridViewCellStyle29
        Me.D121.HeaderText = "Дата закрытия ПС"
        Me.D121.Name = "D121"
        Me.D121.ReadOnly = True
        Me.D121.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D122
        '
        Me.D122.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D122.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D122.DataPropertyName = "D122"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D122.DefaultCellStyle = DataGridViewCellStyle30
        Me.D122.HeaderText = "Основание закрытия ПС"
        Me.D122.Name = "D122"
        Me.D122.ReadOnly = True
        Me.D122.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'tabPsMod
        '
        Me.tabPsMod.Controls.Add(Me.gvPS_MOD)
        Me.tabPsMod.Location = New System.Drawing.Point(4, 112)
        Me.tabPsMod.Name = "tabPsMod"
        Me.tabPsMod.Size = New System.Drawing.Size(743, 287)
        Me.tabPsMod.TabIndex = 4
        Me.tabPsMod.Text = "5. Сведения о переоформлении ПС"
        Me.tabPsMod.UseVisualStyleBackColor = True
        '
        'gvPS_MOD
        '
        Me.gvPS_MOD.AllowUserToAddRows = False
        Me.gvPS_MOD.AllowUserToDeleteRows = False
        Me.gvPS_MOD.AllowUserToOrderColumns = True
        Me.gvPS_MOD.AllowUserToResizeRows = False
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.LightGray
        Me.gvPS_MOD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle31
        Me.gvPS_MOD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvPS_MOD.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvPS_MOD.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPS_MOD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.gvPS_MOD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvPS_MOD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_PS_MOD_ID, Me.D123, Me.D124, Me.D125, Me.D126, Me.TIP})
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvPS_MOD.DefaultCellStyle = DataGridViewCellStyle33
        Me.gvPS_MOD.Legend = Nothing
        Me.gvPS_MOD.Location = New System.Drawing.Point(8, 34)
        Me.gvPS_MOD.Name = "gvPS_MOD"
        Me.gvPS_MOD.ReadOnly = True
        Me.gvPS_MOD.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPS_MOD.RowHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.gvPS_MOD.RowHeadersVisible = False
        Me.gvPS_MOD.RowHeadersWidth = 50
        Me.gvPS_MOD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvPS_MOD.RowsDefaultCellStyle = DataGridViewCellStyle35
        Me.gvPS_MOD.RowTemplate.Height = 19
        Me.gvPS_MOD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvPS_MOD.Size = New System.Drawing.Size(729, 250)
        Me.gvPS_MOD.TabIndex = 0
        '
        'XML_VBK_PS_MOD_ID
        '
        Me.XML_VBK_PS_MOD_ID.AllowUserToSee = False
        Me.XML_VBK_PS_MOD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_MOD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_MOD_ID.DataPropertyName = "XML_VBK_PS_MOD_ID"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_MOD_ID.DefaultCellStyle = DataGridViewCellStyle36
        Me.XML_VBK_PS_MOD_ID.HeaderText = "XML_VBK_PS_MOD_ID"
        Me.XML_VBK_PS_MOD_ID.IsPrimaryKey = True
        Me.XML_VBK_PS_MOD_ID.Name = "XML_VBK_PS_MOD_ID"
        Me.XML_VBK_PS_MOD_ID.ReadOnly = True
        Me.XML_VBK_PS_MOD_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.XML_VBK_PS_MOD_ID.Visible = False
        '
        'D123
        '
        Me.D123.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D123.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D123.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D123.DataPropertyName = "D123"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D123.DefaultCellStyle = DataGridViewCellStyle37
        Me.D123.HeaderText = "№ п/п"
        Me.D123.Name = "D123"
        Me.D123.ReadOnly = True
        Me.D123.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D123.Width = 58
        '
        'D124
        '
        Me.D124.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D124.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D124.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D124.DataPropertyName = "D124"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D124.DefaultCellStyle = DataGridViewCellStyle38
        Me.D124.HeaderText = "Дата"
        Me.D124.Name = "D124"
        Me.D124.ReadOnly = True
        Me.D124.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D124.Width = 80
        '
        'D125
        '
        Me.D125.DataPropertyName = "D125"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D125.DefaultCellStyle = DataGridViewCellStyle39
        Me.D125.FillWeight = 237.0!
        Me.D125.HeaderText = "Номер документа, на основании которого внесены изменения"
        Me.D125.Name = "D125"
        Me.D125.ReadOnly = True
        Me.D125.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D126
        '
        Me.D126.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D126.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D126.DataPropertyName = "D126"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D126.DefaultCellStyle = DataGridViewCellStyle40
        Me.D126.FillWeight = 200.0!
        Me.D126.HeaderText = "Дата документа, на основании которого внесены изменения"
        Me.D126.Name = "D126"
        Me.D126.ReadOnly = True
        Me.D126.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TIP
        '
        Me.TIP.DataPropertyName = "TIP"
        Me.TIP.FillWeight = 112.0!
        Me.TIP.HeaderText = "Признак переоформления"
        Me.TIP.Name = "TIP"
        Me.TIP.ReadOnly = True
        Me.TIP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'tabPasport0
        '
        Me.tabPasport0.Controls.Add(Me.tbPasport0)
        Me.tabPasport0.Controls.Add(Me.txtPasport0)
        Me.tabPasport0.Location = New System.Drawing.Point(4, 112)
        Me.tabPasport0.Name = "tabPasport0"
        Me.tabPasport0.Size = New System.Drawing.Size(743, 287)
        Me.tabPasport0.TabIndex = 5
        Me.tabPasport0.Text = "6. Сведения о ранее оформленном ПС по кредитному договору"
        Me.tabPasport0.UseVisualStyleBackColor = True
        '
        'tbPasport0
        '
        Me.tbPasport0.Location = New System.Drawing.Point(71, 31)
        Me.tbPasport0.Name = "tbPasport0"
        Me.tbPasport0.ReadOnly = True
        Me.tbPasport0.Size = New System.Drawing.Size(159, 20)
        Me.tbPasport0.TabIndex = 2
        '
        'txtPasport0
        '
        Me.txtPasport0.AutoSize = True
        Me.txtPasport0.Location = New System.Drawing.Point(6, 34)
        Me.txtPasport0.Name = "txtPasport0"
        Me.txtPasport0.Size = New System.Drawing.Size(59, 13)
        Me.txtPasport0.TabIndex = 0
        Me.txtPasport0.Text = "Номер ПС"
        '
        'tab71_72
        '
        Me.tab71_72.Controls.Add(Me.tbD128)
        Me.tab71_72.Controls.Add(Me.tbD131)
        Me.tab71_72.Controls.Add(Me.txt7_2)
        Me.tab71_72.Controls.Add(Me.tbD130)
        Me.tab71_72.Controls.Add(Me.txtD130)
        Me.tab71_72.Controls.Add(Me.txtD129)
        Me.tab71_72.Controls.Add(Me.tbD129)
        Me.tab71_72.Controls.Add(Me.txtD128)
        Me.tab71_72.Controls.Add(Me.tbD127)
        Me.tab71_72.Controls.Add(Me.txtD127)
        Me.tab71_72.Controls.Add(Me.txt7_1)
        Me.tab71_72.Location = New System.Drawing.Point(4, 112)
        Me.tab71_72.Name = "tab71_72"
        Me.tab71_72.Padding = New System.Windows.Forms.Padding(3)
        Me.tab71_72.Size = New System.Drawing.Size(743, 287)
        Me.tab71_72.TabIndex = 7
        Me.tab71_72.Text = "7.1 и 7.2. Платежи"
        Me.tab71_72.UseVisualStyleBackColor = True
        '
        'tbD128
        '
        Me.tbD128.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD128.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD128.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD128.Location = New System.Drawing.Point(319, 73)
        Me.tbD128.MaxLength = 12
        Me.tbD128.Name = "tbD128"
        Me.tbD128.ReadOnly = True
        Me.tbD128.Size = New System.Drawing.Size(142, 20)
        Me.tbD128.TabIndex = 2
        '
        'tbD131
        '
        Me.tbD131.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD131.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD131.Location = New System.Drawing.Point(9, 224)
        Me.tbD131.Name = "tbD131"
        Me.tbD131.ReadOnly = True
        Me.tbD131.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbD131.Size = New System.Drawing.Size(725, 20)
        Me.tbD131.TabIndex = 5
        '
        'txt7_2
        '
        Me.txt7_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt7_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt7_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt7_2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt7_2.Location = New System.Drawing.Point(0, 184)
        Me.txt7_2.Name = "txt7_2"
        Me.txt7_2.Size = New System.Drawing.Size(741, 23)
        Me.txt7_2.TabIndex = 20
        Me.txt7_2.Text = "7.2. Иные платежи, предусмотренные кредитным договором"
        Me.txt7_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbD130
        '
        Me.tbD130.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD130.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD130.Location = New System.Drawing.Point(543, 127)
        Me.tbD130.MaxLength = 500
        Me.tbD130.Name = "tbD130"
        Me.tbD130.ReadOnly = True
        Me.tbD130.Size = New System.Drawing.Size(191, 20)
        Me.tbD130.TabIndex = 4
        '
        'txtD130
        '
        Me.txtD130.AutoSize = True
        Me.txtD130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD130.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD130.Location = New System.Drawing.Point(6, 130)
        Me.txtD130.Name = "txtD130"
        Me.txtD130.Size = New System.Drawing.Size(520, 13)
        Me.txtD130.TabIndex = 18
        Me.txtD130.Text = "Размер процентной надбавки (дополнительных платежей) к базовой процентной ставке " &
    "(% годовых)"
        '
        'txtD129
        '
        Me.txtD129.AutoSize = True
        Me.txtD129.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD129.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD129.Location = New System.Drawing.Point(6, 104)
        Me.txtD129.Name = "txtD129"
        Me.txtD129.Size = New System.Drawing.Size(255, 13)
        Me.txtD129.TabIndex = 17
        Me.txtD129.Text = "Другие методы определения процентной ставки"
        '
        'tbD129
        '
        Me.tbD129.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD129.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD129.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD129.Location = New System.Drawing.Point(319, 101)
        Me.tbD129.MaxLength = 500
        Me.tbD129.Name = "tbD129"
        Me.tbD129.ReadOnly = True
        Me.tbD129.Size = New System.Drawing.Size(415, 20)
        Me.tbD129.TabIndex = 3
        '
        'txtD128
        '
        Me.txtD128.AutoSize = True
        Me.txtD128.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD128.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD128.Location = New System.Drawing.Point(6, 76)
        Me.txtD128.Name = "txtD128"
        Me.txtD128.Size = New System.Drawing.Size(115, 13)
        Me.txtD128.TabIndex = 14
        Me.txtD128.Text = "Код ставки ""ЛИБОР"""
        '
        'tbD127
        '
        Me.tbD127.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD127.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD127.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD127.Location = New System.Drawing.Point(319, 47)
        Me.tbD127.MaxLength = 500
        Me.tbD127.Name = "tbD127"
        Me.tbD127.ReadOnly = True
        Me.tbD127.Size = New System.Drawing.Size(415, 20)
        Me.tbD127.TabIndex = 1
        '
        'txtD127
        '
        Me.txtD127.AutoSize = True
        Me.txtD127.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD127.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD127.Location = New System.Drawing.Point(6, 50)
        Me.txtD127.Name = "txtD127"
        Me.txtD127.Size = New System.Drawing.Size(295, 13)
        Me.txtD127.TabIndex = 12
        Me.txtD127.Text = "Фиксированный размер процентной ставки (% годовых)"
        '
        'txt7_1
        '
        Me.txt7_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt7_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt7_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt7_1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt7_1.Location = New System.Drawing.Point(0, 13)
        Me.txt7_1.Name = "txt7_1"
        Me.txt7_1.Size = New System.Drawing.Size(741, 23)
        Me.txt7_1.TabIndex = 11
        Me.txt7_1.Text = "7.1. Процентные платежи, предусмотренные кредитным договором"
        Me.txt7_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab73
        '
        Me.tab73.Controls.Add(Me.tbD132)
        Me.tab73.Controls.Add(Me.txt7_3)
        Me.tab73.Controls.Add(Me.tbD133)
        Me.tab73.Controls.Add(Me.txtD133)
        Me.tab73.Controls.Add(Me.txtD132)
        Me.tab73.Location = New System.Drawing.Point(4, 112)
        Me.tab73.Name = "tab73"
        Me.tab73.Padding = New System.Windows.Forms.Padding(3)
        Me.tab73.Size = New System.Drawing.Size(743, 287)
        Me.tab73.TabIndex = 9
        Me.tab73.Text = "7.3. Сумма задолженности"
        Me.tab73.UseVisualStyleBackColor = True
        '
        'tbD132
        '
        Me.tbD132.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD132.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD132.Location = New System.Drawing.Point(110, 57)
        Me.tbD132.Name = "tbD132"
        Me.tbD132.ReadOnly = True
        Me.tbD132.Size = New System.Drawing.Size(81, 20)
        Me.tbD132.TabIndex = 1
        '
        'txt7_3
        '
        Me.txt7_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt7_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt7_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt7_3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt7_3.Location = New System.Drawing.Point(0, 13)
        Me.txt7_3.Name = "txt7_3"
        Me.txt7_3.Size = New System.Drawing.Size(741, 23)
        Me.txt7_3.TabIndex = 60
        Me.txt7_3.Text = "7.3. Сумма задолженности по основному долгу на дату, предшествующую дате оформлен" &
    "ия ПС"
        Me.txt7_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbD133
        '
        Me.tbD133.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD133.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD133.Location = New System.Drawing.Point(110, 96)
        Me.tbD133.Name = "tbD133"
        Me.tbD133.ReadOnly = True
        Me.tbD133.Size = New System.Drawing.Size(183, 20)
        Me.tbD133.TabIndex = 2
        '
        'txtD133
        '
        Me.txtD133.AutoSize = True
        Me.txtD133.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD133.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD133.Location = New System.Drawing.Point(6, 99)
        Me.txtD133.Name = "txtD133"
        Me.txtD133.Size = New System.Drawing.Size(41, 13)
        Me.txtD133.TabIndex = 58
        Me.txtD133.Text = "Сумма"
        '
        'txtD132
        '
        Me.txtD132.AutoSize = True
        Me.txtD132.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD132.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD132.Location = New System.Drawing.Point(6, 60)
        Me.txtD132.Name = "txtD132"
        Me.txtD132.Size = New System.Drawing.Size(68, 13)
        Me.txtD132.TabIndex = 55
        Me.txtD132.Text = "Код валюты"
        '
        'tab81_82
        '
        Me.tab81_82.Controls.Add(Me.tbGR12)
        Me.tab81_82.Controls.Add(Me.tbGR11)
        Me.tab81_82.Controls.Add(Me.txtGR12)
        Me.tab81_82.Controls.Add(Me.txtGR11)
        Me.tab81_82.Controls.Add(Me.txt8_2)
        Me.tab81_82.Controls.Add(Me.txt8_1)
        Me.tab81_82.Controls.Add(Me.gvGRAF_VOZVR)
        Me.tab81_82.Location = New System.Drawing.Point(4, 112)
        Me.tab81_82.Name = "tab81_82"
        Me.tab81_82.Padding = New System.Windows.Forms.Padding(3)
        Me.tab81_82.Size = New System.Drawing.Size(743, 287)
        Me.tab81_82.TabIndex = 8
        Me.tab81_82.Text = "8.1 и 8.2. График платежей"
        Me.tab81_82.UseVisualStyleBackColor = True
        '
        'tbGR12
        '
        Me.tbGR12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbGR12.Location = New System.Drawing.Point(407, 50)
        Me.tbGR12.MaxLength = 2
        Me.tbGR12.Name = "tbGR12"
        Me.tbGR12.ReadOnly = True
        Me.tbGR12.Size = New System.Drawing.Size(26, 20)
        Me.tbGR12.TabIndex = 2
        Me.tbGR12.Text = "*"
        Me.tbGR12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbGR11
        '
        Me.tbGR11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbGR11.Location = New System.Drawing.Point(212, 50)
        Me.tbGR11.MaxLength = 2
        Me.tbGR11.Name = "tbGR11"
        Me.tbGR11.ReadOnly = True
        Me.tbGR11.Size = New System.Drawing.Size(26, 20)
        Me.tbGR11.TabIndex = 1
        Me.tbGR11.Text = "*"
        Me.tbGR11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGR12
        '
        Me.txtGR12.AutoSize = True
        Me.txtGR12.Location = New System.Drawing.Point(290, 53)
        Me.txtGR12.Name = "txtGR12"
        Me.txtGR12.Size = New System.Drawing.Size(105, 13)
        Me.txtGR12.TabIndex = 13
        Me.txtGR12.Text = "Оценочные данные"
        '
        'txtGR11
        '
        Me.txtGR11.AutoSize = True
        Me.txtGR11.Location = New System.Drawing.Point(19, 53)
        Me.txtGR11.Name = "txtGR11"
        Me.txtGR11.Size = New System.Drawing.Size(182, 13)
        Me.txtGR11.TabIndex = 12
        Me.txtGR11.Text = "Сведения из кредитного договора"
        '
        'txt8_2
        '
        Me.txt8_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt8_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt8_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt8_2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt8_2.Location = New System.Drawing.Point(0, 102)
        Me.txt8_2.Name = "txt8_2"
        Me.txt8_2.Size = New System.Drawing.Size(741, 23)
        Me.txt8_2.TabIndex = 11
        Me.txt8_2.Text = "8.2. Описание графика платежей по возврату основного долга и процентных платежей"
        Me.txt8_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt8_1
        '
        Me.txt8_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt8_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt8_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt8_1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt8_1.Location = New System.Drawing.Point(0, 13)
        Me.txt8_1.Name = "txt8_1"
        Me.txt8_1.Size = New System.Drawing.Size(741, 23)
        Me.txt8_1.TabIndex = 10
        Me.txt8_1.Text = "8.1. Основания заполнения пункта 8.2"
        Me.txt8_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gvGRAF_VOZVR
        '
        Me.gvGRAF_VOZVR.AllowUserToAddRows = False
        Me.gvGRAF_VOZVR.AllowUserToDeleteRows = False
        Me.gvGRAF_VOZVR.AllowUserToOrderColumns = True
        Me.gvGRAF_VOZVR.AllowUserToResizeRows = False
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.LightGray
        Me.gvGRAF_VOZVR.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle41
        Me.gvGRAF_VOZVR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvGRAF_VOZVR.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvGRAF_VOZVR.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.gvGRAF_VOZVR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvGRAF_VOZVR.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_GRAF_VOZVR_ID, Me.D135, Me.D136, Me.D137, Me.D138, Me.D139, Me.D140})
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvGRAF_VOZVR.DefaultCellStyle = DataGridViewCellStyle43
        Me.gvGRAF_VOZVR.Legend = Nothing
        Me.gvGRAF_VOZVR.Location = New System.Drawing.Point(3, 128)
        Me.gvGRAF_VOZVR.Name = "gvGRAF_VOZVR"
        Me.gvGRAF_VOZVR.ReadOnly = True
        Me.gvGRAF_VOZVR.ResetSettinsOnVersion = "16.0"
        Me.gvGRAF_VOZVR.RowHeadersWidth = 35
        Me.gvGRAF_VOZVR.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle44.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvGRAF_VOZVR.RowsDefaultCellStyle = DataGridViewCellStyle44
        Me.gvGRAF_VOZVR.RowsNumbering = True
        Me.gvGRAF_VOZVR.RowTemplate.Height = 19
        Me.gvGRAF_VOZVR.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvGRAF_VOZVR.Size = New System.Drawing.Size(737, 156)
        Me.gvGRAF_VOZVR.TabIndex = 3
        '
        'XML_VBK_GRAF_VOZVR_ID
        '
        Me.XML_VBK_GRAF_VOZVR_ID.AllowUserToSee = False
        Me.XML_VBK_GRAF_VOZVR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_GRAF_VOZVR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_GRAF_VOZVR_ID.DataPropertyName = "XML_VBK_GRAF_VOZVR_ID"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_GRAF_VOZVR_ID.DefaultCellStyle = DataGridViewCellStyle45
        Me.XML_VBK_GRAF_VOZVR_ID.HeaderText = "XML_VBK_GRAF_VOZVR_ID"
        Me.XML_VBK_GRAF_VOZVR_ID.IsPrimaryKey = True
        Me.XML_VBK_GRAF_VOZVR_ID.Name = "XML_VBK_GRAF_VOZVR_ID"
        Me.XML_VBK_GRAF_VOZVR_ID.ReadOnly = True
        Me.XML_VBK_GRAF_VOZVR_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.XML_VBK_GRAF_VOZVR_ID.Visible = False
        Me.XML_VBK_GRAF_VOZVR_ID.Width = 197
        '
        'D135
        '
        Me.D135.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D135.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D135.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D135.DataPropertyName = "D135"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D135.DefaultCellStyle = DataGridViewCellStyle46
        Me.D135.HeaderText = "Код валюты"
        Me.D135.Name = "D135"
        Me.D135.ReadOnly = True
        Me.D135.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D135.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D135.Width = 58
        '
        'D136
        '
        Me.D136.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D136.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D136.DataPropertyName = "D136"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D136.DefaultCellStyle = DataGridViewCellStyle47
        Me.D136.HeaderText = "Дата погашения основного долга"
        Me.D136.Name = "D136"
        Me.D136.ReadOnly = True
        Me.D136.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D136.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D136.Width = 115
        '
        'D137
        '
        Me.D137.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D137.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D137.DataPropertyName = "D137"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D137.DefaultCellStyle = DataGridViewCellStyle48
        Me.D137.HeaderText = "Сумма платежа основного долга"
        Me.D137.Name = "D137"
        Me.D137.ReadOnly = True
        Me.D137.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D137.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D137.Width = 113
        '
        'D138
        '
        Me.D138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D138.DataPropertyName = "D138"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D138.DefaultCellStyle = DataGridViewCellStyle49
        Me.D138.HeaderText = "Дата процентного платежа"
        Me.D138.Name = "D138"
        Me.D138.ReadOnly = True
        Me.D138.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D138.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D138.Width = 122
        '
        'D139
        '
        Me.D139.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D139.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D139.DataPropertyName = "D139"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D139.DefaultCellStyle = DataGridViewCellStyle50
        Me.D139.HeaderText = "Сумма процентного платежа"
        Me.D139.Name = "D139"
        Me.D139.ReadOnly = True
        Me.D139.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D139.Width = 133
        '
        'D140
        '
        Me.D140.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D140.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D140.DataPropertyName = "D140"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D140.DefaultCellStyle = DataGridViewCellStyle51
        Me.D140.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D140.HeaderText = "Описание особых условий"
        Me.D140.Name = "D140"
        Me.D140.ReadOnly = True
        Me.D140.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D140.Width = 300
        '
        'tab83_84
        '
        Me.tab83_84.Controls.Add(Me.txtInvest)
        Me.tab83_84.Controls.Add(Me.tbInvest)
        Me.tab83_84.Controls.Add(Me.txtSum)
        Me.tab83_84.Controls.Add(Me.txt8_4)
        Me.tab83_84.Controls.Add(Me.txt8_3)
        Me.tab83_84.Controls.Add(Me.tbSum)
        Me.tab83_84.Location = New System.Drawing.Point(4, 112)
        Me.tab83_84.Name = "tab83_84"
        Me.tab83_84.Padding = New System.Windows.Forms.Padding(3)
        Me.tab83_84.Size = New System.Drawing.Size(743, 287)
        Me.tab83_84.TabIndex = 10
        Me.tab83_84.Text = "8.3 и 8.4. Прямое инвестирование и обеспечение"
        Me.tab83_84.UseVisualStyleBackColor = True
        '
        'txtInvest
        '
        Me.txtInvest.AutoSize = True
        Me.txtInvest.Location = New System.Drawing.Point(19, 53)
        Me.txtInvest.Name = "txtInvest"
        Me.txtInvest.Size = New System.Drawing.Size(294, 13)
        Me.txtInvest.TabIndex = 22
        Me.txtInvest.Text = "Отметка о наличии отношений прямого инвестирования"
        '
        'tbInvest
        '
        Me.tbInvest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbInvest.Location = New System.Drawing.Point(350, 50)
        Me.tbInvest.MaxLength = 2
        Me.tbInvest.Name = "tbInvest"
        Me.tbInvest.ReadOnly = True
        Me.tbInvest.Size = New System.Drawing.Size(26, 20)
        Me.tbInvest.TabIndex = 1
        Me.tbInvest.Text = "X"
        Me.tbInvest.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSum
        '
        Me.txtSum.AutoSize = True
        Me.txtSum.Location = New System.Drawing.Point(19, 162)
        Me.txtSum.Name = "txtSum"
        Me.txtSum.Size = New System.Drawing.Size(233, 13)
        Me.txtSum.TabIndex = 13
        Me.txtSum.Text = "Сумма залогового или другого обеспечения"
        '
        'txt8_4
        '
        Me.txt8_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt8_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt8_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt8_4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt8_4.Location = New System.Drawing.Point(0, 112)
        Me.txt8_4.Name = "txt8_4"
        Me.txt8_4.Size = New System.Drawing.Size(741, 23)
        Me.txt8_4.TabIndex = 12
        Me.txt8_4.Text = "8.4. Сумма залогового или другого обеспечения"
        Me.txt8_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt8_3
        '
        Me.txt8_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt8_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt8_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt8_3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt8_3.Location = New System.Drawing.Point(0, 13)
        Me.txt8_3.Name = "txt8_3"
        Me.txt8_3.Size = New System.Drawing.Size(741, 23)
        Me.txt8_3.TabIndex = 11
        Me.txt8_3.Text = "8.3. Отметка о наличии отношений прямого инвестирования"
        Me.txt8_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbSum
        '
        Me.tbSum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbSum.Location = New System.Drawing.Point(273, 159)
        Me.tbSum.Name = "tbSum"
        Me.tbSum.ReadOnly = True
        Me.tbSum.Size = New System.Drawing.Size(103, 20)
        Me.tbSum.TabIndex = 2
        '
        'tab85
        '
        Me.tab85.Controls.Add(Me.gvZAIM)
        Me.tab85.Controls.Add(Me.txt8_5)
        Me.tab85.Location = New System.Drawing.Point(4, 112)
        Me.tab85.Name = "tab85"
        Me.tab85.Padding = New System.Windows.Forms.Padding(3)
        Me.tab85.Size = New System.Drawing.Size(743, 287)
        Me.tab85.TabIndex = 11
        Me.tab85.Text = "8.5. Информация о кредите (займе)"
        Me.tab85.UseVisualStyleBackColor = True
        '
        'gvZAIM
        '
        Me.gvZAIM.AllowUserToAddRows = False
        Me.gvZAIM.AllowUserToDeleteRows = False
        Me.gvZAIM.AllowUserToOrderColumns = True
        Me.gvZAIM.AllowUserToResizeRows = False
        DataGridViewCellStyle52.BackColor = System.Drawing.Color.LightGray
        Me.gvZAIM.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle52
        Me.gvZAIM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvZAIM.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvZAIM.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle53.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle53.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle53.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvZAIM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle53
        Me.gvZAIM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvZAIM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_ZAIM_ID, Me.D142, Me.D143, Me.D144, Me.D145})
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle54.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle54.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle54.ForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvZAIM.DefaultCellStyle = DataGridViewCellStyle54
        Me.gvZAIM.Legend = Nothing
        Me.gvZAIM.Location = New System.Drawing.Point(3, 58)
        Me.gvZAIM.Name = "gvZAIM"
        Me.gvZAIM.ReadOnly = True
        Me.gvZAIM.ResetSettinsOnVersion = "16.0"
        Me.gvZAIM.RowHeadersWidth = 50
        Me.gvZAIM.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle55.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvZAIM.RowsDefaultCellStyle = DataGridViewCellStyle55
        Me.gvZAIM.RowsNumbering = True
        Me.gvZAIM.RowTemplate.Height = 19
        Me.gvZAIM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvZAIM.Size = New System.Drawing.Size(737, 226)
        Me.gvZAIM.TabIndex = 1
        '
        'XML_VBK_ZAIM_ID
        '
        Me.XML_VBK_ZAIM_ID.AllowUserToSee = False
        Me.XML_VBK_ZAIM_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_ZAIM_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_ZAIM_ID.DataPropertyName = "XML_VBK_ZAIM_ID"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_ZAIM_ID.DefaultCellStyle = DataGridViewCellStyle56
        Me.XML_VBK_ZAIM_ID.HeaderText = "XML_VBK_ZAIM_ID"
        Me.XML_VBK_ZAIM_ID.IsPrimaryKey = True
        Me.XML_VBK_ZAIM_ID.Name = "XML_VBK_ZAIM_ID"
        Me.XML_VBK_ZAIM_ID.ReadOnly = True
        Me.XML_VBK_ZAIM_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.XML_VBK_ZAIM_ID.Visible = False
        '
        'D142
        '
        Me.D142.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D142.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D142.DataPropertyName = "D142"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D142.DefaultCellStyle = DataGridViewCellStyle57
        Me.D142.FillWeight = 150.0!
        Me.D142.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D142.HeaderText = "Наименование нерезидента"
        Me.D142.Name = "D142"
        Me.D142.ReadOnly = True
        Me.D142.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D143
        '
        Me.D143.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D143.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D143.DataPropertyName = "D143"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D143.DefaultCellStyle = DataGridViewCellStyle58
        Me.D143.FillWeight = 50.0!
        Me.D143.HeaderText = "Код страны нерезидента"
        Me.D143.Name = "D143"
        Me.D143.ReadOnly = True
        Me.D143.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D144
        '
        Me.D144.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D144.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D144.DataPropertyName = "D144"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D144.DefaultCellStyle = DataGridViewCellStyle59
        Me.D144.FillWeight = 90.0!
        Me.D144.HeaderText = "Предоставленная сумма денежных средств"
        Me.D144.Name = "D144"
        Me.D144.ReadOnly = True
        Me.D144.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D145
        '
        Me.D145.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D145.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D145.DataPropertyName = "D145"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D145.DefaultCellStyle = DataGridViewCellStyle60
        Me.D145.FillWeight = 90.0!
        Me.D145.HeaderText = "Доля в общей сумме кредита (займа) (%)"
        Me.D145.Name = "D145"
        Me.D145.ReadOnly = True
        Me.D145.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'txt8_5
        '
        Me.txt8_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt8_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt8_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt8_5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt8_5.Location = New System.Drawing.Point(0, 13)
        Me.txt8_5.Name = "txt8_5"
        Me.txt8_5.Size = New System.Drawing.Size(741, 35)
        Me.txt8_5.TabIndex = 12
        Me.txt8_5.Text = "8.5. Информация о привлечении резидентом кредита (займа), предоставленного нерези" &
    "дентами на синдицированной (консорциональной) основе"
        Me.txt8_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabOplata
        '
        Me.tabOplata.Controls.Add(Me.gvOPLATA)
        Me.tabOplata.Location = New System.Drawing.Point(4, 112)
        Me.tabOplata.Name = "tabOplata"
        Me.tabOplata.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOplata.Size = New System.Drawing.Size(743, 287)
        Me.tabOplata.TabIndex = 13
        Me.tabOplata.Text = "Сведения о платежах"
        Me.tabOplata.UseVisualStyleBackColor = True
        '
        'gvOPLATA
        '
        Me.gvOPLATA.AllowUserToAddRows = False
        Me.gvOPLATA.AllowUserToDeleteRows = False
        Me.gvOPLATA.AllowUserToOrderColumns = True
        Me.gvOPLATA.AllowUserToResizeRows = False
        DataGridViewCellStyle61.BackColor = System.Drawing.Color.LightGray
        Me.gvOPLATA.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle61
        Me.gvOPLATA.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle62.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle62.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle62.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle62.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle62.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle62.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvOPLATA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle62
        Me.gvOPLATA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvOPLATA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.D201, Me.D202, Me.D203, Me.D204, Me.D205, Me.D206, Me.D207, Me.D208, Me.D209, Me.D210, Me.D211, Me.D298, Me.OPLATA_REGN0, Me.OPLATA_DATE, Me.XML_VBK_OPLATA_ID})
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle63.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle63.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle63.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle63.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle63.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle63.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvOPLATA.DefaultCellStyle = DataGridViewCellStyle63
        Me.gvOPLATA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvOPLATA.Legend = Nothing
        Me.gvOPLATA.Location = New System.Drawing.Point(3, 3)
        Me.gvOPLATA.Name = "gvOPLATA"
        Me.gvOPLATA.ReadOnly = True
        Me.gvOPLATA.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle64.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle64.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle64.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle64.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle64.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvOPLATA.RowHeadersDefaultCellStyle = DataGridViewCellStyle64
        Me.gvOPLATA.RowHeadersVisible = False
        Me.gvOPLATA.RowHeadersWidth = 35
        Me.gvOPLATA.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle65.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvOPLATA.RowsDefaultCellStyle = DataGridViewCellStyle65
        Me.gvOPLATA.RowTemplate.Height = 19
        Me.gvOPLATA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvOPLATA.Size = New System.Drawing.Size(737, 281)
        Me.gvOPLATA.TabIndex = 28
        '
        'D201
        '
        Me.D201.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D201.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D201.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D201.DataPropertyName = "D201"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D201.DefaultCellStyle = DataGridViewCellStyle66
        Me.D201.Frozen = True
        Me.D201.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D201.HeaderText = "№ п/п"
        Me.D201.Name = "D201"
        Me.D201.ReadOnly = True
        Me.D201.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D201.Width = 50
        '
        'D202
        '
        Me.D202.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D202.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D202.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D202.DataPropertyName = "D202"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D202.DefaultCellStyle = DataGridViewCellStyle67
        Me.D202.HeaderText = "Дата операции"
        Me.D202.Name = "D202"
        Me.D202.ReadOnly = True
        Me.D202.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D202.Width = 89
        '
        'D203
        '
        Me.D203.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D203.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D203.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D203.DataPropertyName = "D203"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D203.DefaultCellStyle = DataGridViewCellStyle68
        Me.D203.HeaderText = "Направление платежа"
        Me.D203.Name = "D203"
        Me.D203.ReadOnly = True
        Me.D203.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D203.Width = 93
        '
        'D204
        '
        Me.D204.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D204.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D204.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D204.DataPropertyName = "D204"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D204.DefaultCellStyle = DataGridViewCellStyle69
        Me.D204.HeaderText = "Код вида валютной операции"
        Me.D204.Name = "D204"
        Me.D204.ReadOnly = True
        Me.D204.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D204.Width = 86
        '
        'D205
        '
        Me.D205.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D205.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D205.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D205.DataPropertyName = "D205"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D205.DefaultCellStyle = DataGridViewCellStyle70
        Me.D205.HeaderText = "Код валюты платежа"
        Me.D205.Name = "D205"
        Me.D205.ReadOnly = True
        Me.D205.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D205.Width = 75
        '
        'D206
        '
        Me.D206.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D206.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D206.DataPropertyName = "D206"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D206.DefaultCellStyle = DataGridViewCellStyle71
        Me.D206.HeaderText = "Сумма в валюте платежа"
        Me.D206.Name = "D206"
        Me.D206.ReadOnly = True
        Me.D206.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D207
        '
        Me.D207.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D207.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D207.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D207.DataPropertyName = "D207"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D207.DefaultCellStyle = DataGridViewCellStyle72
        Me.D207.HeaderText = "Код валюты договора"
        Me.D207.Name = "D207"
        Me.D207.ReadOnly = True
        Me.D207.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D207.Width = 75
        '
        'D208
        '
        Me.D208.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D208.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D208.DataPropertyName = "D208"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D208.DefaultCellStyle = DataGridViewCellStyle73
        Me.D208.HeaderText = "Сумма в валюте договора"
        Me.D208.Name = "D208"
        Me.D208.ReadOnly = True
        Me.D208.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D209
        '
        Me.D209.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D209.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D209.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D209.DataPropertyName = "D209"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D209.DefaultCellStyle = DataGridViewCellStyle74
        Me.D209.HeaderText = "Код страны банка получателя (отправителя) платежа"
        Me.D209.Name = "D209"
        Me.D209.ReadOnly = True
        Me.D209.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D209.Width = 168
        '
        'D210
        '
        Me.D210.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D210.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D210.DataPropertyName = "D210"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D210.DefaultCellStyle = DataGridViewCellStyle75
        Me.D210.HeaderText = "Признак изменения записи"
        Me.D210.Name = "D210"
        Me.D210.ReadOnly = True
        Me.D210.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D210.Width = 90
        '
        'D211
        '
        Me.D211.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D211.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D211.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D211.DataPropertyName = "D211"
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D211.DefaultCellStyle = DataGridViewCellStyle76
        Me.D211.HeaderText = "Код страны банка - нерезидента"
        Me.D211.Name = "D211"
        Me.D211.ReadOnly = True
        Me.D211.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D211.Width = 89
        '
        'D298
        '
        Me.D298.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D298.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D298.DataPropertyName = "D298"
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D298.DefaultCellStyle = DataGridViewCellStyle77
        Me.D298.HeaderText = "Примечание"
        Me.D298.Name = "D298"
        Me.D298.ReadOnly = True
        Me.D298.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D298.Width = 105
        '
        'OPLATA_REGN0
        '
        Me.OPLATA_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OPLATA_REGN0.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_REGN0.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPLATA_REGN0.DataPropertyName = "REGN0"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_REGN0.DefaultCellStyle = DataGridViewCellStyle78
        Me.OPLATA_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.OPLATA_REGN0.Name = "OPLATA_REGN0"
        Me.OPLATA_REGN0.ReadOnly = True
        Me.OPLATA_REGN0.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OPLATA_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OPLATA_REGN0.Width = 92
        '
        'OPLATA_DATE
        '
        Me.OPLATA_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OPLATA_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPLATA_DATE.DataPropertyName = "DATE"
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_DATE.DefaultCellStyle = DataGridViewCellStyle79
        Me.OPLATA_DATE.HeaderText = "Дата последней корректировки"
        Me.OPLATA_DATE.Name = "OPLATA_DATE"
        Me.OPLATA_DATE.ReadOnly = True
        Me.OPLATA_DATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OPLATA_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'XML_VBK_OPLATA_ID
        '
        Me.XML_VBK_OPLATA_ID.AllowUserToSee = False
        Me.XML_VBK_OPLATA_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_OPLATA_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_OPLATA_ID.DataPropertyName = "XML_VBK_OPLATA_ID"
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_OPLATA_ID.DefaultCellStyle = DataGridViewCellStyle80
        Me.XML_VBK_OPLATA_ID.HeaderText = "XML_VBK_OPLATA_ID"
        Me.XML_VBK_OPLATA_ID.IsPrimaryKey = True
        Me.XML_VBK_OPLATA_ID.Name = "XML_VBK_OPLATA_ID"
        Me.XML_VBK_OPLATA_ID.ReadOnly = True
        Me.XML_VBK_OPLATA_ID.Visible = False
        Me.XML_VBK_OPLATA_ID.Width = 163
        '
        'tabSprConfirm
        '
        Me.tabSprConfirm.Controls.Add(Me.gvSPR_CONFIRM)
        Me.tabSprConfirm.Location = New System.Drawing.Point(4, 112)
        Me.tabSprConfirm.Name = "tabSprConfirm"
        Me.tabSprConfirm.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSprConfirm.Size = New System.Drawing.Size(743, 287)
        Me.tabSprConfirm.TabIndex = 14
        Me.tabSprConfirm.Text = " Сведения об исполнении обязательств по основному долгу по иным основаниям, отлич" &
    "ным от проведения расчетов в денежной форме"
        Me.tabSprConfirm.UseVisualStyleBackColor = True
        '
        'gvSPR_CONFIRM
        '
        Me.gvSPR_CONFIRM.AllowUserToAddRows = False
        Me.gvSPR_CONFIRM.AllowUserToDeleteRows = False
        Me.gvSPR_CONFIRM.AllowUserToOrderColumns = True
        Me.gvSPR_CONFIRM.AllowUserToResizeRows = False
        DataGridViewCellStyle81.BackColor = System.Drawing.Color.LightGray
        Me.gvSPR_CONFIRM.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle81
        Me.gvSPR_CONFIRM.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle82.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle82.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle82.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle82.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle82.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle82.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSPR_CONFIRM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle82
        Me.gvSPR_CONFIRM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvSPR_CONFIRM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.D301, Me.D302, Me.D303, Me.D304, Me.D305, Me.D306, Me.D307, Me.D308, Me.D309, Me.D398, Me.SPR_CONFIRM_REGN0, Me.SPR_CONFIRM_DATE, Me.XML_VBK_SPR_CONFIRM_ID})
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle83.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle83.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle83.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle83.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle83.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle83.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvSPR_CONFIRM.DefaultCellStyle = DataGridViewCellStyle83
        Me.gvSPR_CONFIRM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvSPR_CONFIRM.Legend = Nothing
        Me.gvSPR_CONFIRM.Location = New System.Drawing.Point(3, 3)
        Me.gvSPR_CONFIRM.Name = "gvSPR_CONFIRM"
        Me.gvSPR_CONFIRM.ReadOnly = True
        Me.gvSPR_CONFIRM.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle84.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle84.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle84.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle84.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle84.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSPR_CONFIRM.RowHeadersDefaultCellStyle = DataGridViewCellStyle84
        Me.gvSPR_CONFIRM.RowHeadersVisible = False
        Me.gvSPR_CONFIRM.RowHeadersWidth = 35
        Me.gvSPR_CONFIRM.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle85.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvSPR_CONFIRM.RowsDefaultCellStyle = DataGridViewCellStyle85
        Me.gvSPR_CONFIRM.RowTemplate.Height = 19
        Me.gvSPR_CONFIRM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvSPR_CONFIRM.Size = New System.Drawing.Size(737, 281)
        Me.gvSPR_CONFIRM.TabIndex = 28
        '
        'D301
        '
        Me.D301.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D301.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D301.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D301.DataPropertyName = "D301"
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D301.DefaultCellStyle = DataGridViewCellStyle86
        Me.D301.Frozen = True
        Me.D301.HeaderText = "№ п/п"
        Me.D301.Name = "D301"
        Me.D301.ReadOnly = True
        Me.D301.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D301.Width = 50
        '
        'D302
        '
        Me.D302.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D302.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D302.DataPropertyName = "D302"
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D302.DefaultCellStyle = DataGridViewCellStyle87
        Me.D302.HeaderText = "Номер ПД"
        Me.D302.Name = "D302"
        Me.D302.ReadOnly = True
        Me.D302.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D302.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D302.Width = 160
        '
        'D303
        '
        Me.D303.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D303.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D303.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D303.DataPropertyName = "D303"
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D303.DefaultCellStyle = DataGridViewCellStyle88
        Me.D303.HeaderText = "Дата ПД"
        Me.D303.Name = "D303"
        Me.D303.ReadOnly = True
        Me.D303.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D303.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D303.Width = 85
        '
        'D304
        '
        Me.D304.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D304.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D304.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D304.DataPropertyName = "D304"
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D304.DefaultCellStyle = DataGridViewCellStyle89
        Me.D304.HeaderText = "Код вида документа"
        Me.D304.Name = "D304"
        Me.D304.ReadOnly = True
        Me.D304.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D304.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D304.Width = 80
        '
        'D305
        '
        Me.D305.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D305.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D305.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D305.DataPropertyName = "D305"
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D305.DefaultCellStyle = DataGridViewCellStyle90
        Me.D305.HeaderText = "Код валюты документа"
        Me.D305.Name = "D305"
        Me.D305.ReadOnly = True
        Me.D305.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D305.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D305.Width = 80
        '
        'D306
        '
        Me.D306.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D306.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D306.DataPropertyName = "D306"
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D306.DefaultCellStyle = DataGridViewCellStyle91
        Me.D306.HeaderText = "Сумма в валюте документа"
        Me.D306.Name = "D306"
        Me.D306.ReadOnly = True
        Me.D306.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D306.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D307
        '
        Me.D307.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D307.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D307.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D307.DataPropertyName = "D307"
        DataGridViewCellStyle92.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D307.DefaultCellStyle = DataGridViewCellStyle92
        Me.D307.HeaderText = "Код валюты договора"
        Me.D307.Name = "D307"
        Me.D307.ReadOnly = True
        Me.D307.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D307.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D307.Width = 80
        '
        'D308
        '
        Me.D308.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D308.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D308.DataPropertyName = "D308"
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D308.DefaultCellStyle = DataGridViewCellStyle93
        Me.D308.HeaderText = "Сумма в валюте договора"
        Me.D308.Name = "D308"
        Me.D308.ReadOnly = True
        Me.D308.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D308.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D309
        '
        Me.D309.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D309.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D309.DataPropertyName = "D309"
        DataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D309.DefaultCellStyle = DataGridViewCellStyle94
        Me.D309.HeaderText = "Признак изменения записи"
        Me.D309.Name = "D309"
        Me.D309.ReadOnly = True
        Me.D309.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D309.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D309.Width = 90
        '
        'D398
        '
        Me.D398.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D398.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D398.DataPropertyName = "D398"
        DataGridViewCellStyle95.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D398.DefaultCellStyle = DataGridViewCellStyle95
        Me.D398.HeaderText = "Примечание"
        Me.D398.MinimumWidth = 25
        Me.D398.Name = "D398"
        Me.D398.ReadOnly = True
        Me.D398.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D398.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D398.Width = 105
        '
        'SPR_CONFIRM_REGN0
        '
        Me.SPR_CONFIRM_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM_REGN0.DataPropertyName = "REGN0"
        DataGridViewCellStyle96.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_REGN0.DefaultCellStyle = DataGridViewCellStyle96
        Me.SPR_CONFIRM_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.SPR_CONFIRM_REGN0.Name = "SPR_CONFIRM_REGN0"
        Me.SPR_CONFIRM_REGN0.ReadOnly = True
        Me.SPR_CONFIRM_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SPR_CONFIRM_REGN0.Width = 92
        '
        'SPR_CONFIRM_DATE
        '
        Me.SPR_CONFIRM_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM_DATE.DataPropertyName = "DATE"
        DataGridViewCellStyle97.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_DATE.DefaultCellStyle = DataGridViewCellStyle97
        Me.SPR_CONFIRM_DATE.HeaderText = "Дата последней корректировки"
        Me.SPR_CONFIRM_DATE.Name = "SPR_CONFIRM_DATE"
        Me.SPR_CONFIRM_DATE.ReadOnly = True
        Me.SPR_CONFIRM_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'XML_VBK_SPR_CONFIRM_ID
        '
        Me.XML_VBK_SPR_CONFIRM_ID.AllowUserToSee = False
        Me.XML_VBK_SPR_CONFIRM_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_SPR_CONFIRM_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_SPR_CONFIRM_ID.DataPropertyName = "XML_VBK_SPR_CONFIRM_ID"
        DataGridViewCellStyle98.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_SPR_CONFIRM_ID.DefaultCellStyle = DataGridViewCellStyle98
        Me.XML_VBK_SPR_CONFIRM_ID.HeaderText = "XML_VBK_SPR_CONFIRM_ID"
        Me.XML_VBK_SPR_CONFIRM_ID.IsPrimaryKey = True
        Me.XML_VBK_SPR_CONFIRM_ID.Name = "XML_VBK_SPR_CONFIRM_ID"
        Me.XML_VBK_SPR_CONFIRM_ID.ReadOnly = True
        Me.XML_VBK_SPR_CONFIRM_ID.Visible = False
        '
        'tabPS_7
        '
        Me.tabPS_7.Controls.Add(Me.tbKBDate2)
        Me.tabPS_7.Controls.Add(Me.tbKBDate1)
        Me.tabPS_7.Controls.Add(Me.cbKBPr2)
        Me.tabPS_7.Controls.Add(Me.txtPS7_KB2)
        Me.tabPS_7.Controls.Add(Me.cbKBPr1)
        Me.tabPS_7.Controls.Add(Me.txtPS7_KB1)
        Me.tabPS_7.Location = New System.Drawing.Point(4, 112)
        Me.tabPS_7.Name = "tabPS_7"
        Me.tabPS_7.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPS_7.Size = New System.Drawing.Size(743, 287)
        Me.tabPS_7.TabIndex = 15
        Me.tabPS_7.Text = "7. Справочная информация"
        Me.tabPS_7.UseVisualStyleBackColor = True
        '
        'tbKBDate2
        '
        Me.tbKBDate2.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbKBDate2.HidePromptOnLeave = True
        Me.tbKBDate2.Location = New System.Drawing.Point(476, 135)
        Me.tbKBDate2.Mask = "00/00/0000"
        Me.tbKBDate2.Name = "tbKBDate2"
        Me.tbKBDate2.ReadOnly = True
        Me.tbKBDate2.Size = New System.Drawing.Size(122, 20)
        Me.tbKBDate2.TabIndex = 31
        Me.tbKBDate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbKBDate1
        '
        Me.tbKBDate1.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbKBDate1.HidePromptOnLeave = True
        Me.tbKBDate1.Location = New System.Drawing.Point(476, 62)
        Me.tbKBDate1.Mask = "00/00/0000"
        Me.tbKBDate1.Name = "tbKBDate1"
        Me.tbKBDate1.ReadOnly = True
        Me.tbKBDate1.Size = New System.Drawing.Size(122, 20)
        Me.tbKBDate1.TabIndex = 29
        Me.tbKBDate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbKBPr2
        '
        Me.cbKBPr2.DisplayMember = "key"
        Me.cbKBPr2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKBPr2.Enabled = False
        Me.cbKBPr2.FormattingEnabled = True
        Me.cbKBPr2.Location = New System.Drawing.Point(9, 134)
        Me.cbKBPr2.Name = "cbKBPr2"
        Me.cbKBPr2.Size = New System.Drawing.Size(428, 21)
        Me.cbKBPr2.TabIndex = 30
        Me.cbKBPr2.ValueMember = "value"
        '
        'txtPS7_KB2
        '
        Me.txtPS7_KB2.AutoSize = True
        Me.txtPS7_KB2.Location = New System.Drawing.Point(6, 107)
        Me.txtPS7_KB2.Name = "txtPS7_KB2"
        Me.txtPS7_KB2.Size = New System.Drawing.Size(619, 13)
        Me.txtPS7_KB2.TabIndex = 28
        Me.txtPS7_KB2.Text = "Способ и дата направления резиденту оформленного (переоформленного, принятого на о" &
    "бслуживание, закрытого) ПС:"
        '
        'cbKBPr1
        '
        Me.cbKBPr1.DisplayMember = "key"
        Me.cbKBPr1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKBPr1.Enabled = False
        Me.cbKBPr1.FormattingEnabled = True
        Me.cbKBPr1.Location = New System.Drawing.Point(9, 61)
        Me.cbKBPr1.Name = "cbKBPr1"
        Me.cbKBPr1.Size = New System.Drawing.Size(428, 21)
        Me.cbKBPr1.TabIndex = 27
        Me.cbKBPr1.ValueMember = "value"
        '
        'txtPS7_KB1
        '
        Me.txtPS7_KB1.AutoSize = True
        Me.txtPS7_KB1.Location = New System.Drawing.Point(6, 36)
        Me.txtPS7_KB1.Name = "txtPS7_KB1"
        Me.txtPS7_KB1.Size = New System.Drawing.Size(691, 13)
        Me.txtPS7_KB1.TabIndex = 26
        Me.txtPS7_KB1.Text = "Способ и дата представления резидентом документов для оформления (переоформления," &
    " принятия на обслуживание, закрытия) ПС:"
        '
        'tabR_IV
        '
        Me.tabR_IV.Controls.Add(Me.gvZADOL)
        Me.tabR_IV.Location = New System.Drawing.Point(4, 112)
        Me.tabR_IV.Name = "tabR_IV"
        Me.tabR_IV.Padding = New System.Windows.Forms.Padding(3)
        Me.tabR_IV.Size = New System.Drawing.Size(743, 287)
        Me.tabR_IV.TabIndex = 16
        Me.tabR_IV.Text = "Расчет задолженности по основному долгу"
        Me.tabR_IV.UseVisualStyleBackColor = True
        '
        'gvZADOL
        '
        Me.gvZADOL.AllowUserToAddRows = False
        Me.gvZADOL.AllowUserToDeleteRows = False
        Me.gvZADOL.AllowUserToOrderColumns = True
        Me.gvZADOL.AllowUserToResizeRows = False
        DataGridViewCellStyle99.BackColor = System.Drawing.Color.LightGray
        Me.gvZADOL.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle99
        Me.gvZADOL.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle100.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle100.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle100.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle100.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle100.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle100.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle100.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvZADOL.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle100
        Me.gvZADOL.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvZADOL.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.D401, Me.D402, Me.D403, Me.D404, Me.D405, Me.D406, Me.D407, Me.RIV_REGN0, Me.RIV_DATE, Me.XML_VBK_RIV_ID})
        DataGridViewCellStyle101.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle101.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle101.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle101.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle101.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle101.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle101.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvZADOL.DefaultCellStyle = DataGridViewCellStyle101
        Me.gvZADOL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvZADOL.Legend = Nothing
        Me.gvZADOL.Location = New System.Drawing.Point(3, 3)
        Me.gvZADOL.Name = "gvZADOL"
        Me.gvZADOL.ReadOnly = True
        Me.gvZADOL.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle102.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle102.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle102.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle102.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle102.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle102.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvZADOL.RowHeadersDefaultCellStyle = DataGridViewCellStyle102
        Me.gvZADOL.RowHeadersWidth = 45
        Me.gvZADOL.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle103.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvZADOL.RowsDefaultCellStyle = DataGridViewCellStyle103
        Me.gvZADOL.RowsNumbering = True
        Me.gvZADOL.RowTemplate.Height = 19
        Me.gvZADOL.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvZADOL.Size = New System.Drawing.Size(737, 281)
        Me.gvZADOL.TabIndex = 4
        '
        'D401
        '
        Me.D401.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D401.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D401.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D401.DataPropertyName = "D401"
        DataGridViewCellStyle104.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D401.DefaultCellStyle = DataGridViewCellStyle104
        Me.D401.HeaderText = "Дата расчета"
        Me.D401.Name = "D401"
        Me.D401.ReadOnly = True
        Me.D401.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D401.Width = 76
        '
        'D402
        '
        Me.D402.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D402.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D402.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D402.DataPropertyName = "D402"
        DataGridViewCellStyle105.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D402.DefaultCellStyle = DataGridViewCellStyle105
        Me.D402.HeaderText = "Код валюты договора"
        Me.D402.Name = "D402"
        Me.D402.ReadOnly = True
        Me.D402.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D402.Width = 80
        '
        'D403
        '
        Me.D403.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D403.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D403.DataPropertyName = "D403"
        DataGridViewCellStyle106.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D403.DefaultCellStyle = DataGridViewCellStyle106
        Me.D403.HeaderText = "Суммы денежных средств, полученных по кредиту"
        Me.D403.Name = "D403"
        Me.D403.ReadOnly = True
        Me.D403.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D403.Width = 141
        '
        'D404
        '
        Me.D404.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D404.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D404.DataPropertyName = "D404"
        DataGridViewCellStyle107.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D404.DefaultCellStyle = DataGridViewCellStyle107
        Me.D404.HeaderText = "Сумма денежных средств, переведенных в счет погашения основного долга"
        Me.D404.Name = "D404"
        Me.D404.ReadOnly = True
        Me.D404.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D404.Width = 184
        '
        'D405
        '
        Me.D405.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D405.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D405.DataPropertyName = "D405"
        DataGridViewCellStyle108.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D405.DefaultCellStyle = DataGridViewCellStyle108
        Me.D405.HeaderText = "Сумма уменьшения задолженности по основному долгу по иным основаниям"
        Me.D405.Name = "D405"
        Me.D405.ReadOnly = True
        Me.D405.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D405.Width = 192
        '
        'D406
        '
        Me.D406.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D406.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D406.DataPropertyName = "D406"
        DataGridViewCellStyle109.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D406.DefaultCellStyle = DataGridViewCellStyle109
        Me.D406.HeaderText = "Сумма увеличения задолженности по основному долгу по иным основаниям"
        Me.D406.Name = "D406"
        Me.D406.ReadOnly = True
        Me.D406.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D406.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D406.Width = 200
        '
        'D407
        '
        Me.D407.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D407.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D407.DataPropertyName = "D407"
        DataGridViewCellStyle110.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D407.DefaultCellStyle = DataGridViewCellStyle110
        Me.D407.HeaderText = "Задолженность по основному долгу"
        Me.D407.Name = "D407"
        Me.D407.ReadOnly = True
        Me.D407.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D407.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D407.Width = 120
        '
        'RIV_REGN0
        '
        Me.RIV_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RIV_REGN0.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RIV_REGN0.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RIV_REGN0.DataPropertyName = "REGN0"
        DataGridViewCellStyle111.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RIV_REGN0.DefaultCellStyle = DataGridViewCellStyle111
        Me.RIV_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.RIV_REGN0.Name = "RIV_REGN0"
        Me.RIV_REGN0.ReadOnly = True
        Me.RIV_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RIV_REGN0.Width = 92
        '
        'RIV_DATE
        '
        Me.RIV_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RIV_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RIV_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RIV_DATE.DataPropertyName = "DATE"
        DataGridViewCellStyle112.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RIV_DATE.DefaultCellStyle = DataGridViewCellStyle112
        Me.RIV_DATE.HeaderText = "Дата последней корректировки"
        Me.RIV_DATE.Name = "RIV_DATE"
        Me.RIV_DATE.ReadOnly = True
        Me.RIV_DATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RIV_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'XML_VBK_RIV_ID
        '
        Me.XML_VBK_RIV_ID.AllowUserToSee = False
        Me.XML_VBK_RIV_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.XML_VBK_RIV_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_RIV_ID.DataPropertyName = "XML_VBK_RIV_ID"
        DataGridViewCellStyle113.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.XML_VBK_RIV_ID.DefaultCellStyle = DataGridViewCellStyle113
        Me.XML_VBK_RIV_ID.HeaderText = "XML_VBK_RIV_ID"
        Me.XML_VBK_RIV_ID.IsPrimaryKey = True
        Me.XML_VBK_RIV_ID.Name = "XML_VBK_RIV_ID"
        Me.XML_VBK_RIV_ID.ReadOnly = True
        Me.XML_VBK_RIV_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.XML_VBK_RIV_ID.Visible = False
        '
        'FrmXmlDoc_PsCredit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(792, 610)
        Me.Controls.Add(Me.gbPS)
        Me.Controls.Add(Me.tbDate)
        Me.Controls.Add(Me.tbPasport_3)
        Me.Controls.Add(Me.tbPasport_2)
        Me.Controls.Add(Me.tbBank)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.tbPasport_1)
        Me.Controls.Add(Me.txtBank)
        Me.Controls.Add(Me.cbPasport_22)
        Me.Controls.Add(Me.cbPasport_20)
        Me.Controls.Add(Me.txtPassportSep4)
        Me.Controls.Add(Me.txtPassportSep3)
        Me.Controls.Add(Me.txtPassportSep2)
        Me.Controls.Add(Me.txtPassportSep1)
        Me.Controls.Add(Me.txtPassportN)
        Me.Controls.Add(Me.txtDate)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(808, 648)
        Me.Name = "FrmXmlDoc_PsCredit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Паспорт сделки, оформленный по кредитному договору (по форме Инструкции 138-И)"
        Me.Icon = My.Resources.Resources.ico_UK
        Me.gbPS.ResumeLayout(False)
        Me.gbPS.PerformLayout()
        Me.tabs.ResumeLayout(False)
        Me.tabResident.ResumeLayout(False)
        Me.tabResident.PerformLayout()
        Me.tabInPart.ResumeLayout(False)
        CType(Me.gvIN_PART, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMainInPart.ResumeLayout(False)
        Me.gbMainInPart.PerformLayout()
        Me.tabDogovor.ResumeLayout(False)
        Me.tabDogovor.PerformLayout()
        Me.tabTransh.ResumeLayout(False)
        CType(Me.gvTRANSH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPsPerevod.ResumeLayout(False)
        CType(Me.gvPS_PEREVOD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPsMod.ResumeLayout(False)
        CType(Me.gvPS_MOD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPasport0.ResumeLayout(False)
        Me.tabPasport0.PerformLayout()
        Me.tab71_72.ResumeLayout(False)
        Me.tab71_72.PerformLayout()
        Me.tab73.ResumeLayout(False)
        Me.tab73.PerformLayout()
        Me.tab81_82.ResumeLayout(False)
        Me.tab81_82.PerformLayout()
        CType(Me.gvGRAF_VOZVR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab83_84.ResumeLayout(False)
        Me.tab83_84.PerformLayout()
        Me.tab85.ResumeLayout(False)
        CType(Me.gvZAIM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOplata.ResumeLayout(False)
        CType(Me.gvOPLATA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSprConfirm.ResumeLayout(False)
        CType(Me.gvSPR_CONFIRM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPS_7.ResumeLayout(False)
        Me.tabPS_7.PerformLayout()
        Me.tabR_IV.ResumeLayout(False)
        CType(Me.gvZADOL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

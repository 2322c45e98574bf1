Partial Class FrmSPR_CONFIRMD_138I
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSPR_CONFIRMD_138I))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbNumberSpravki = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbD_PRED = New System.Windows.Forms.TextBox()
        Me.GBoxOsnov = New System.Windows.Forms.GroupBox()
        Me.btnPR_NOT_SALDO_Info = New System.Windows.Forms.PictureBox()
        Me.btnPR_NOT_CALC_Info = New System.Windows.Forms.PictureBox()
        Me.btnPrim_Info = New System.Windows.Forms.PictureBox()
        Me.tbPRIM_VBK_Full = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.tbVEKSEL = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnVEKSEL_Info = New System.Windows.Forms.Button()
        Me.chkPR_NOT_SALDO = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbSUMK_OZHID = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbSUMP_OZHID = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbPR_N_RAZDEL_VBK = New System.Windows.Forms.Label()
        Me.tbPR_N_RAZDEL_VBK = New System.Windows.Forms.TextBox()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cmbKODS = New System.Windows.Forms.ComboBox()
        Me.cmbName_KODS = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.tbPRIM_VBK = New System.Windows.Forms.TextBox()
        Me.tbD_OZHID = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cmbPRIZ_POST = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbPrim = New System.Windows.Forms.TextBox()
        Me.tbD_IZM_FOR_KOR = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.chkPR_NOT_CALC = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbNameVALK = New System.Windows.Forms.ComboBox()
        Me.cmbVALK = New System.Windows.Forms.ComboBox()
        Me.tbSUMK = New System.Windows.Forms.TextBox()
        Me.tbN_GTD = New System.Windows.Forms.TextBox()
        Me.tbSUMP = New System.Windows.Forms.TextBox()
        Me.cmbNameVALP = New System.Windows.Forms.ComboBox()
        Me.cmbVALP = New System.Windows.Forms.ComboBox()
        Me.cmbKODD = New System.Windows.Forms.ComboBox()
        Me.tbD_DOC = New System.Windows.Forms.TextBox()
        Me.tbNPP = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkPR_911 = New System.Windows.Forms.CheckBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.chkKOR = New System.Windows.Forms.CheckBox()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmbExit = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LN_PS = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbD_PRED_BANK = New System.Windows.Forms.TextBox()
        Me.BtnAutor = New System.Windows.Forms.Button()
        Me.btnTuner = New System.Windows.Forms.Button()
        Me.tbUNI_ID = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPrimShow = New System.Windows.Forms.Button()
        Me.TabSPR_CONFIRM = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.TabOSNOV = New System.Windows.Forms.TabPage()
        Me.TabDopInfo = New System.Windows.Forms.TabPage()
        Me.tbPR1_DU = New System.Windows.Forms.TextBox()
        Me.tbPR_DU = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.chkPR_PERERAB = New System.Windows.Forms.CheckBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.chkPR_PDT = New System.Windows.Forms.CheckBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.tbD_PRED_STAT = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.gb168T = New System.Windows.Forms.GroupBox()
        Me.tbD_TAX = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.tbD_PRED_TAX = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.tbKONTR_SROK_168T = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.tbD_VVOZ_TOV = New System.Windows.Forms.TextBox()
        Me.lbD_VVOZ_TOV = New System.Windows.Forms.Label()
        Me.chkPR_134 = New System.Windows.Forms.CheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.gbLoad = New System.Windows.Forms.GroupBox()
        Me.tbSPR_GUID = New System.Windows.Forms.TextBox()
        Me.txtSPR_GUID = New System.Windows.Forms.Label()
        Me.tbU_ISB_ID = New System.Windows.Forms.TextBox()
        Me.txtU_ISB_ID = New System.Windows.Forms.Label()
        Me.tbD_LOAD = New System.Windows.Forms.TextBox()
        Me.txtD_LOAD = New System.Windows.Forms.Label()
        Me.txtD_AUTHORISE = New System.Windows.Forms.Label()
        Me.tbD_AUTHORISE = New System.Windows.Forms.TextBox()
        Me.gbSELNEZO = New System.Windows.Forms.GroupBox()
        Me.tbNPP_SELNEZO = New System.Windows.Forms.TextBox()
        Me.tbSPR_ID_SELNEZO = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GBoxPS_DR = New System.Windows.Forms.GroupBox()
        Me.tbN_KOR_GTD = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.btnShowGTD = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.tbPRIM_VBK_GR12 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.chkKOR_GTD = New System.Windows.Forms.CheckBox()
        Me.tbLAST_D_LOAD_GTD = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GBoxKONTR_SROK = New System.Windows.Forms.GroupBox()
        Me.LbForFocus2 = New System.Windows.Forms.Label()
        Me.LbForFocus = New System.Windows.Forms.Label()
        Me.tbD_KONTR_SROK = New System.Windows.Forms.TextBox()
        Me.cmbKONTR_SROK = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.tbKONTR_SROK_PS = New System.Windows.Forms.TextBox()
        Me.tbKONTR_SROK_DOGOVOR = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TabUpolnom = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cmbFIOUpolnomR2 = New System.Windows.Forms.ComboBox()
        Me.tbDOLUpolnomR2 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.tbDOLUpolnomR1 = New System.Windows.Forms.TextBox()
        Me.cmbFIOUpolnomR1 = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tbDOLUpolnomB = New System.Windows.Forms.TextBox()
        Me.cmbFIOUpolnomB = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbD_ACCEPT = New System.Windows.Forms.TextBox()
        Me.ToolTipKODD = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.tbN_KOR = New System.Windows.Forms.TextBox()
        Me.GBoxOsnov.SuspendLayout()
        CType(Me.btnPR_NOT_SALDO_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPR_NOT_CALC_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrim_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSPR_CONFIRM.SuspendLayout()
        Me.TabOSNOV.SuspendLayout()
        Me.TabDopInfo.SuspendLayout()
        Me.gb168T.SuspendLayout()
        Me.gbLoad.SuspendLayout()
        Me.gbSELNEZO.SuspendLayout()
        Me.GBoxPS_DR.SuspendLayout()
        Me.GBoxKONTR_SROK.SuspendLayout()
        Me.TabUpolnom.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(359, 24)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Справка о подтверждающих документах №"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNumberSpravki
        '
        Me.tbNumberSpravki.Location = New System.Drawing.Point(368, 5)
        Me.tbNumberSpravki.Name = "tbNumberSpravki"
        Me.tbNumberSpravki.Size = New System.Drawing.Size(88, 20)
        Me.tbNumberSpravki.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(203, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 20)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "от"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbD_PRED
        '
        Me.tbD_PRED.Location = New System.Drawing.Point(243, 30)
        Me.tbD_PRED.MaxLength = 10
        Me.tbD_PRED.Name = "tbD_PRED"
        Me.tbD_PRED.Size = New System.Drawing.Size(104, 20)
        Me.tbD_PRED.TabIndex = 1
        '
        'GBoxOsnov
        '
        Me.GBoxOsnov.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxOsnov.Controls.Add(Me.btnPR_NOT_SALDO_Info)
        Me.GBoxOsnov.Controls.Add(Me.btnPR_NOT_CALC_Info)
        Me.GBoxOsnov.Controls.Add(Me.btnPrim_Info)
        Me.GBoxOsnov.Controls.Add(Me.tbPRIM_VBK_Full)
        Me.GBoxOsnov.Controls.Add(Me.Label65)
        Me.GBoxOsnov.Controls.Add(Me.tbVEKSEL)
        Me.GBoxOsnov.Controls.Add(Me.Label25)
        Me.GBoxOsnov.Controls.Add(Me.btnVEKSEL_Info)
        Me.GBoxOsnov.Controls.Add(Me.chkPR_NOT_SALDO)
        Me.GBoxOsnov.Controls.Add(Me.Label18)
        Me.GBoxOsnov.Controls.Add(Me.tbSUMK_OZHID)
        Me.GBoxOsnov.Controls.Add(Me.Label19)
        Me.GBoxOsnov.Controls.Add(Me.tbSUMP_OZHID)
        Me.GBoxOsnov.Controls.Add(Me.Label11)
        Me.GBoxOsnov.Controls.Add(Me.lbPR_N_RAZDEL_VBK)
        Me.GBoxOsnov.Controls.Add(Me.tbPR_N_RAZDEL_VBK)
        Me.GBoxOsnov.Controls.Add(Me.btnSelect)
        Me.GBoxOsnov.Controls.Add(Me.Label39)
        Me.GBoxOsnov.Controls.Add(Me.cmbKODS)
        Me.GBoxOsnov.Controls.Add(Me.cmbName_KODS)
        Me.GBoxOsnov.Controls.Add(Me.Label38)
        Me.GBoxOsnov.Controls.Add(Me.tbPRIM_VBK)
        Me.GBoxOsnov.Controls.Add(Me.tbD_OZHID)
        Me.GBoxOsnov.Controls.Add(Me.Label37)
        Me.GBoxOsnov.Controls.Add(Me.cmbPRIZ_POST)
        Me.GBoxOsnov.Controls.Add(Me.Label36)
        Me.GBoxOsnov.Controls.Add(Me.Label8)
        Me.GBoxOsnov.Controls.Add(Me.tbPrim)
        Me.GBoxOsnov.Controls.Add(Me.tbD_IZM_FOR_KOR)
        Me.GBoxOsnov.Controls.Add(Me.Label35)
        Me.GBoxOsnov.Controls.Add(Me.chkPR_NOT_CALC)
        Me.GBoxOsnov.Controls.Add(Me.Label20)
        Me.GBoxOsnov.Controls.Add(Me.cmbNameVALK)
        Me.GBoxOsnov.Controls.Add(Me.cmbVALK)
        Me.GBoxOsnov.Controls.Add(Me.tbSUMK)
        Me.GBoxOsnov.Controls.Add(Me.tbN_GTD)
        Me.GBoxOsnov.Controls.Add(Me.tbSUMP)
        Me.GBoxOsnov.Controls.Add(Me.cmbNameVALP)
        Me.GBoxOsnov.Controls.Add(Me.cmbVALP)
        Me.GBoxOsnov.Controls.Add(Me.cmbKODD)
        Me.GBoxOsnov.Controls.Add(Me.tbD_DOC)
        Me.GBoxOsnov.Controls.Add(Me.tbNPP)
        Me.GBoxOsnov.Controls.Add(Me.Label15)
        Me.GBoxOsnov.Controls.Add(Me.Label14)
        Me.GBoxOsnov.Controls.Add(Me.Label12)
        Me.GBoxOsnov.Controls.Add(Me.Label10)
        Me.GBoxOsnov.Controls.Add(Me.Label9)
        Me.GBoxOsnov.Controls.Add(Me.Label7)
        Me.GBoxOsnov.Controls.Add(Me.Label6)
        Me.GBoxOsnov.Controls.Add(Me.Label3)
        Me.GBoxOsnov.Location = New System.Drawing.Point(8, 3)
        Me.GBoxOsnov.Name = "GBoxOsnov"
        Me.GBoxOsnov.Size = New System.Drawing.Size(717, 538)
        Me.GBoxOsnov.TabIndex = 6
        Me.GBoxOsnov.TabStop = False
        '
        'btnPR_NOT_SALDO_Info
        '
        Me.btnPR_NOT_SALDO_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPR_NOT_SALDO_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPR_NOT_SALDO_Info.Image = My.Resources.Resources.img_Question_20x20
        Me.btnPR_NOT_SALDO_Info.Location = New System.Drawing.Point(688, 418)
        Me.btnPR_NOT_SALDO_Info.Name = "btnPR_NOT_SALDO_Info"
        Me.btnPR_NOT_SALDO_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnPR_NOT_SALDO_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPR_NOT_SALDO_Info.TabIndex = 261
        Me.btnPR_NOT_SALDO_Info.TabStop = False
        '
        'btnPR_NOT_CALC_Info
        '
        Me.btnPR_NOT_CALC_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPR_NOT_CALC_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPR_NOT_CALC_Info.Image = My.Resources.Resources.img_Question_20x20
        Me.btnPR_NOT_CALC_Info.Location = New System.Drawing.Point(688, 393)
        Me.btnPR_NOT_CALC_Info.Name = "btnPR_NOT_CALC_Info"
        Me.btnPR_NOT_CALC_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnPR_NOT_CALC_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPR_NOT_CALC_Info.TabIndex = 260
        Me.btnPR_NOT_CALC_Info.TabStop = False
        '
        'btnPrim_Info
        '
        Me.btnPrim_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrim_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrim_Info.Image = My.Resources.Resources.img_Question_20x20
        Me.btnPrim_Info.Location = New System.Drawing.Point(688, 368)
        Me.btnPrim_Info.Name = "btnPrim_Info"
        Me.btnPrim_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnPrim_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPrim_Info.TabIndex = 259
        Me.btnPrim_Info.TabStop = False
        '
        'tbPRIM_VBK_Full
        '
        Me.tbPRIM_VBK_Full.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_VBK_Full.Location = New System.Drawing.Point(232, 368)
        Me.tbPRIM_VBK_Full.MaxLength = 500
        Me.tbPRIM_VBK_Full.Name = "tbPRIM_VBK_Full"
        Me.tbPRIM_VBK_Full.ReadOnly = True
        Me.tbPRIM_VBK_Full.Size = New System.Drawing.Size(447, 20)
        Me.tbPRIM_VBK_Full.TabIndex = 28
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Silver
        Me.Label65.Location = New System.Drawing.Point(8, 368)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(218, 20)
        Me.Label65.TabIndex = 257
        Me.Label65.Text = "Итоговое примечание для ВБК"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbVEKSEL
        '
        Me.tbVEKSEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbVEKSEL.Location = New System.Drawing.Point(232, 318)
        Me.tbVEKSEL.MaxLength = 500
        Me.tbVEKSEL.Name = "tbVEKSEL"
        Me.tbVEKSEL.ReadOnly = True
        Me.tbVEKSEL.Size = New System.Drawing.Size(447, 20)
        Me.tbVEKSEL.TabIndex = 25
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.Location = New System.Drawing.Point(8, 343)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(218, 20)
        Me.Label25.TabIndex = 164
        Me.Label25.Text = "Примечание для ВБК"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnVEKSEL_Info
        '
        Me.btnVEKSEL_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVEKSEL_Info.Enabled = False
        Me.btnVEKSEL_Info.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnVEKSEL_Info.Location = New System.Drawing.Point(686, 317)
        Me.btnVEKSEL_Info.Name = "btnVEKSEL_Info"
        Me.btnVEKSEL_Info.Size = New System.Drawing.Size(24, 22)
        Me.btnVEKSEL_Info.TabIndex = 26
        Me.btnVEKSEL_Info.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnVEKSEL_Info, "Подробности примечания для ВБК и СПД")
        '
        'chkPR_NOT_SALDO
        '
        Me.chkPR_NOT_SALDO.Location = New System.Drawing.Point(666, 420)
        Me.chkPR_NOT_SALDO.Name = "chkPR_NOT_SALDO"
        Me.chkPR_NOT_SALDO.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_NOT_SALDO.TabIndex = 30
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Location = New System.Drawing.Point(8, 418)
        Me.Label18.MinimumSize = New System.Drawing.Size(603, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(654, 20)
        Me.Label18.TabIndex = 159
        Me.Label18.Text = "Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMK_OZHID
        '
        Me.tbSUMK_OZHID.Enabled = False
        Me.tbSUMK_OZHID.Location = New System.Drawing.Point(563, 243)
        Me.tbSUMK_OZHID.MaxLength = 20
        Me.tbSUMK_OZHID.Name = "tbSUMK_OZHID"
        Me.tbSUMK_OZHID.Size = New System.Drawing.Size(146, 20)
        Me.tbSUMK_OZHID.TabIndex = 21
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Location = New System.Drawing.Point(371, 243)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(186, 20)
        Me.Label19.TabIndex = 158
        Me.Label19.Text = "в т.ч. по признаку 2 или 3"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbSUMP_OZHID
        '
        Me.tbSUMP_OZHID.Enabled = False
        Me.tbSUMP_OZHID.Location = New System.Drawing.Point(563, 193)
        Me.tbSUMP_OZHID.MaxLength = 20
        Me.tbSUMP_OZHID.Name = "tbSUMP_OZHID"
        Me.tbSUMP_OZHID.Size = New System.Drawing.Size(146, 20)
        Me.tbSUMP_OZHID.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Location = New System.Drawing.Point(371, 193)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(186, 20)
        Me.Label11.TabIndex = 157
        Me.Label11.Text = "в т.ч. по признаку 2 или 3"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbPR_N_RAZDEL_VBK
        '
        Me.lbPR_N_RAZDEL_VBK.BackColor = System.Drawing.Color.Silver
        Me.lbPR_N_RAZDEL_VBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPR_N_RAZDEL_VBK.Location = New System.Drawing.Point(448, 14)
        Me.lbPR_N_RAZDEL_VBK.Name = "lbPR_N_RAZDEL_VBK"
        Me.lbPR_N_RAZDEL_VBK.Size = New System.Drawing.Size(195, 20)
        Me.lbPR_N_RAZDEL_VBK.TabIndex = 17
        Me.lbPR_N_RAZDEL_VBK.Text = "№ подраздела раздела III ВБК"
        Me.lbPR_N_RAZDEL_VBK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbPR_N_RAZDEL_VBK.Visible = False
        '
        'tbPR_N_RAZDEL_VBK
        '
        Me.tbPR_N_RAZDEL_VBK.Enabled = False
        Me.tbPR_N_RAZDEL_VBK.Location = New System.Drawing.Point(649, 14)
        Me.tbPR_N_RAZDEL_VBK.MaxLength = 22
        Me.tbPR_N_RAZDEL_VBK.Name = "tbPR_N_RAZDEL_VBK"
        Me.tbPR_N_RAZDEL_VBK.Size = New System.Drawing.Size(60, 20)
        Me.tbPR_N_RAZDEL_VBK.TabIndex = 7
        Me.tbPR_N_RAZDEL_VBK.TabStop = False
        Me.tbPR_N_RAZDEL_VBK.Visible = False
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Image = CType(resources.GetObject("btnSelect.Image"), System.Drawing.Image)
        Me.btnSelect.Location = New System.Drawing.Point(684, 39)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(26, 22)
        Me.btnSelect.TabIndex = 8
        Me.btnSelect.TabStop = False
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Silver
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(8, 268)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(304, 21)
        Me.Label39.TabIndex = 155
        Me.Label39.Text = "Код страны грузоотправителя (грузополучателя)"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODS
        '
        Me.cmbKODS.Enabled = False
        Me.cmbKODS.Location = New System.Drawing.Point(318, 268)
        Me.cmbKODS.Name = "cmbKODS"
        Me.cmbKODS.Size = New System.Drawing.Size(72, 21)
        Me.cmbKODS.TabIndex = 22
        '
        'cmbName_KODS
        '
        Me.cmbName_KODS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbName_KODS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbName_KODS.Enabled = False
        Me.cmbName_KODS.Location = New System.Drawing.Point(398, 268)
        Me.cmbName_KODS.Name = "cmbName_KODS"
        Me.cmbName_KODS.Size = New System.Drawing.Size(311, 21)
        Me.cmbName_KODS.TabIndex = 23
        Me.cmbName_KODS.TabStop = False
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.Location = New System.Drawing.Point(8, 318)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(218, 20)
        Me.Label38.TabIndex = 154
        Me.Label38.Text = "Информация о векселе"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM_VBK
        '
        Me.tbPRIM_VBK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_VBK.Location = New System.Drawing.Point(232, 343)
        Me.tbPRIM_VBK.MaxLength = 500
        Me.tbPRIM_VBK.Name = "tbPRIM_VBK"
        Me.tbPRIM_VBK.Size = New System.Drawing.Size(477, 20)
        Me.tbPRIM_VBK.TabIndex = 27
        '
        'tbD_OZHID
        '
        Me.tbD_OZHID.Enabled = False
        Me.tbD_OZHID.Location = New System.Drawing.Point(424, 142)
        Me.tbD_OZHID.MaxLength = 10
        Me.tbD_OZHID.Name = "tbD_OZHID"
        Me.tbD_OZHID.Size = New System.Drawing.Size(140, 20)
        Me.tbD_OZHID.TabIndex = 13
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Silver
        Me.Label37.Location = New System.Drawing.Point(8, 142)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(410, 20)
        Me.Label37.TabIndex = 153
        Me.Label37.Text = "Ожидаемый срок получения от нерезидента денежных средств"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPRIZ_POST
        '
        Me.cmbPRIZ_POST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPRIZ_POST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRIZ_POST.Enabled = False
        Me.cmbPRIZ_POST.Location = New System.Drawing.Point(232, 116)
        Me.cmbPRIZ_POST.Name = "cmbPRIZ_POST"
        Me.cmbPRIZ_POST.Size = New System.Drawing.Size(477, 21)
        Me.cmbPRIZ_POST.TabIndex = 12
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label36.Location = New System.Drawing.Point(8, 116)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(218, 21)
        Me.Label36.TabIndex = 152
        Me.Label36.Text = "Признак поставки"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Location = New System.Drawing.Point(8, 443)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(218, 20)
        Me.Label8.TabIndex = 151
        Me.Label8.Text = "Особые отметки банка"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPrim
        '
        Me.tbPrim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPrim.Location = New System.Drawing.Point(232, 443)
        Me.tbPrim.MaxLength = 500
        Me.tbPrim.Name = "tbPrim"
        Me.tbPrim.Size = New System.Drawing.Size(477, 20)
        Me.tbPrim.TabIndex = 31
        '
        'tbD_IZM_FOR_KOR
        '
        Me.tbD_IZM_FOR_KOR.Enabled = False
        Me.tbD_IZM_FOR_KOR.Location = New System.Drawing.Point(563, 293)
        Me.tbD_IZM_FOR_KOR.MaxLength = 10
        Me.tbD_IZM_FOR_KOR.Name = "tbD_IZM_FOR_KOR"
        Me.tbD_IZM_FOR_KOR.Size = New System.Drawing.Size(146, 20)
        Me.tbD_IZM_FOR_KOR.TabIndex = 24
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.Location = New System.Drawing.Point(8, 293)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(549, 20)
        Me.Label35.TabIndex = 139
        Me.Label35.Text = "Дата документа-основания корректировки ПД"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_NOT_CALC
        '
        Me.chkPR_NOT_CALC.Location = New System.Drawing.Point(666, 396)
        Me.chkPR_NOT_CALC.Name = "chkPR_NOT_CALC"
        Me.chkPR_NOT_CALC.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_NOT_CALC.TabIndex = 29
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Location = New System.Drawing.Point(8, 393)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(654, 20)
        Me.Label20.TabIndex = 125
        Me.Label20.Text = "Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не п" & _
    "оказывать в ВБК"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNameVALK
        '
        Me.cmbNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK.Location = New System.Drawing.Point(332, 217)
        Me.cmbNameVALK.Name = "cmbNameVALK"
        Me.cmbNameVALK.Size = New System.Drawing.Size(377, 21)
        Me.cmbNameVALK.TabIndex = 19
        Me.cmbNameVALK.TabStop = False
        '
        'cmbVALK
        '
        Me.cmbVALK.Location = New System.Drawing.Point(232, 217)
        Me.cmbVALK.MaxLength = 3
        Me.cmbVALK.Name = "cmbVALK"
        Me.cmbVALK.Size = New System.Drawing.Size(94, 21)
        Me.cmbVALK.TabIndex = 18
        '
        'tbSUMK
        '
        Me.tbSUMK.Location = New System.Drawing.Point(232, 243)
        Me.tbSUMK.MaxLength = 20
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.Size = New System.Drawing.Size(130, 20)
        Me.tbSUMK.TabIndex = 20
        '
        'tbN_GTD
        '
        Me.tbN_GTD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_GTD.Location = New System.Drawing.Point(232, 40)
        Me.tbN_GTD.MaxLength = 100
        Me.tbN_GTD.Name = "tbN_GTD"
        Me.tbN_GTD.Size = New System.Drawing.Size(447, 20)
        Me.tbN_GTD.TabIndex = 8
        '
        'tbSUMP
        '
        Me.tbSUMP.Location = New System.Drawing.Point(232, 193)
        Me.tbSUMP.MaxLength = 20
        Me.tbSUMP.Name = "tbSUMP"
        Me.tbSUMP.Size = New System.Drawing.Size(130, 20)
        Me.tbSUMP.TabIndex = 16
        '
        'cmbNameVALP
        '
        Me.cmbNameVALP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALP.Location = New System.Drawing.Point(332, 167)
        Me.cmbNameVALP.Name = "cmbNameVALP"
        Me.cmbNameVALP.Size = New System.Drawing.Size(377, 21)
        Me.cmbNameVALP.TabIndex = 15
        Me.cmbNameVALP.TabStop = False
        '
        'cmbVALP
        '
        Me.cmbVALP.Location = New System.Drawing.Point(232, 167)
        Me.cmbVALP.MaxLength = 3
        Me.cmbVALP.Name = "cmbVALP"
        Me.cmbVALP.Size = New System.Drawing.Size(94, 21)
        Me.cmbVALP.TabIndex = 14
        '
        'cmbKODD
        '
        Me.cmbKODD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKODD.Location = New System.Drawing.Point(232, 90)
        Me.cmbKODD.Name = "cmbKODD"
        Me.cmbKODD.Size = New System.Drawing.Size(94, 21)
        Me.cmbKODD.TabIndex = 10
        '
        'tbD_DOC
        '
        Me.tbD_DOC.Location = New System.Drawing.Point(232, 65)
        Me.tbD_DOC.MaxLength = 10
        Me.tbD_DOC.Name = "tbD_DOC"
        Me.tbD_DOC.Size = New System.Drawing.Size(94, 20)
        Me.tbD_DOC.TabIndex = 9
        '
        'tbNPP
        '
        Me.tbNPP.Location = New System.Drawing.Point(232, 15)
        Me.tbNPP.MaxLength = 20
        Me.tbNPP.Name = "tbNPP"
        Me.tbNPP.Size = New System.Drawing.Size(94, 20)
        Me.tbNPP.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Location = New System.Drawing.Point(8, 243)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(218, 20)
        Me.Label15.TabIndex = 75
        Me.Label15.Text = "Сумма в валюте цены контракта "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Location = New System.Drawing.Point(8, 217)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(218, 21)
        Me.Label14.TabIndex = 74
        Me.Label14.Text = "Валюта цены контракта "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Location = New System.Drawing.Point(8, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(218, 20)
        Me.Label12.TabIndex = 72
        Me.Label12.Text = "Номер ПД"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(8, 192)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(218, 20)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "Сумма в валюте документа"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(8, 167)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(218, 21)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "Валюта документа"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Location = New System.Drawing.Point(8, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(218, 21)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Код вида документа"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Location = New System.Drawing.Point(8, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(218, 20)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "Дата ПД"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Location = New System.Drawing.Point(8, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(218, 20)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Номер п/п"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_911
        '
        Me.chkPR_911.Location = New System.Drawing.Point(312, 10)
        Me.chkPR_911.Name = "chkPR_911"
        Me.chkPR_911.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_911.TabIndex = 1
        Me.chkPR_911.TabStop = False
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Silver
        Me.Label40.Location = New System.Drawing.Point(16, 7)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(290, 20)
        Me.Label40.TabIndex = 162
        Me.Label40.Text = "Оформление на основании 138-И пункта 9.1.1"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkKOR
        '
        Me.chkKOR.Location = New System.Drawing.Point(188, 20)
        Me.chkKOR.Name = "chkKOR"
        Me.chkKOR.Size = New System.Drawing.Size(16, 16)
        Me.chkKOR.TabIndex = 5
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmdAdd.Location = New System.Drawing.Point(508, 684)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(116, 23)
        Me.cmdAdd.TabIndex = 15
        Me.cmdAdd.Text = "Добавить"
        '
        'cmbExit
        '
        Me.cmbExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbExit.Location = New System.Drawing.Point(630, 684)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(116, 23)
        Me.cmbExit.TabIndex = 16
        Me.cmbExit.Text = "Закрыть"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(495, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 20)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "ПС №"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LN_PS
        '
        Me.LN_PS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LN_PS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LN_PS.Location = New System.Drawing.Point(539, 5)
        Me.LN_PS.Name = "LN_PS"
        Me.LN_PS.Size = New System.Drawing.Size(164, 20)
        Me.LN_PS.TabIndex = 36
        Me.LN_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(3, 54)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(232, 20)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Дата представления справки в Банк"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbD_PRED_BANK
        '
        Me.tbD_PRED_BANK.Location = New System.Drawing.Point(243, 55)
        Me.tbD_PRED_BANK.MaxLength = 10
        Me.tbD_PRED_BANK.Name = "tbD_PRED_BANK"
        Me.tbD_PRED_BANK.Size = New System.Drawing.Size(104, 20)
        Me.tbD_PRED_BANK.TabIndex = 2
        '
        'BtnAutor
        '
        Me.BtnAutor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAutor.Location = New System.Drawing.Point(6, 684)
        Me.BtnAutor.Name = "BtnAutor"
        Me.BtnAutor.Size = New System.Drawing.Size(192, 23)
        Me.BtnAutor.TabIndex = 10
        Me.BtnAutor.Text = "Авторизовать"
        '
        'btnTuner
        '
        Me.btnTuner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTuner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnTuner.Location = New System.Drawing.Point(202, 684)
        Me.btnTuner.Name = "btnTuner"
        Me.btnTuner.Size = New System.Drawing.Size(152, 23)
        Me.btnTuner.TabIndex = 11
        Me.btnTuner.Text = "Настройка формы"
        '
        'tbUNI_ID
        '
        Me.tbUNI_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbUNI_ID.Enabled = False
        Me.tbUNI_ID.Location = New System.Drawing.Point(8, 482)
        Me.tbUNI_ID.MaxLength = 10
        Me.tbUNI_ID.Name = "tbUNI_ID"
        Me.tbUNI_ID.Size = New System.Drawing.Size(207, 20)
        Me.tbUNI_ID.TabIndex = 47
        Me.tbUNI_ID.Visible = False
        '
        'btnPrimShow
        '
        Me.btnPrimShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrimShow.Enabled = False
        Me.btnPrimShow.Image = My.Resources.Resources.img_Zoom_16x16
        Me.btnPrimShow.Location = New System.Drawing.Point(679, 91)
        Me.btnPrimShow.Name = "btnPrimShow"
        Me.btnPrimShow.Size = New System.Drawing.Size(24, 22)
        Me.btnPrimShow.TabIndex = 14
        Me.btnPrimShow.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnPrimShow, "Просмотреть")
        '
        'TabSPR_CONFIRM
        '
        Me.TabSPR_CONFIRM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabNotVisible)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabOSNOV)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabDopInfo)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabUpolnom)
        Me.TabSPR_CONFIRM.Location = New System.Drawing.Point(8, 106)
        Me.TabSPR_CONFIRM.Name = "TabSPR_CONFIRM"
        Me.TabSPR_CONFIRM.SelectedIndex = 0
        Me.TabSPR_CONFIRM.Size = New System.Drawing.Size(738, 572)
        Me.TabSPR_CONFIRM.TabIndex = 5
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 22)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(730, 546)
        Me.TabNotVisible.TabIndex = 2
        Me.TabNotVisible.Text = "TabNotVisible"
        '
        'TabOSNOV
        '
        Me.TabOSNOV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOSNOV.Controls.Add(Me.GBoxOsnov)
        Me.TabOSNOV.Controls.Add(Me.tbUNI_ID)
        Me.TabOSNOV.Location = New System.Drawing.Point(4, 22)
        Me.TabOSNOV.Name = "TabOSNOV"
        Me.TabOSNOV.Size = New System.Drawing.Size(730, 546)
        Me.TabOSNOV.TabIndex = 0
        Me.TabOSNOV.Text = "1.Основная информация"
        Me.TabOSNOV.ToolTipText = "Основная информация"
        '
        'TabDopInfo
        '
        Me.TabDopInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDopInfo.Controls.Add(Me.tbPR1_DU)
        Me.TabDopInfo.Controls.Add(Me.tbPR_DU)
        Me.TabDopInfo.Controls.Add(Me.Label69)
        Me.TabDopInfo.Controls.Add(Me.Label68)
        Me.TabDopInfo.Controls.Add(Me.chkPR_PERERAB)
        Me.TabDopInfo.Controls.Add(Me.Label63)
        Me.TabDopInfo.Controls.Add(Me.chkPR_PDT)
        Me.TabDopInfo.Controls.Add(Me.Label59)
        Me.TabDopInfo.Controls.Add(Me.tbD_PRED_STAT)
        Me.TabDopInfo.Controls.Add(Me.Label45)
        Me.TabDopInfo.Controls.Add(Me.gb168T)
        Me.TabDopInfo.Controls.Add(Me.chkPR_134)
        Me.TabDopInfo.Controls.Add(Me.Label41)
        Me.TabDopInfo.Controls.Add(Me.chkPR_911)
        Me.TabDopInfo.Controls.Add(Me.gbLoad)
        Me.TabDopInfo.Controls.Add(Me.gbSELNEZO)
        Me.TabDopInfo.Controls.Add(Me.GBoxPS_DR)
        Me.TabDopInfo.Controls.Add(Me.Label40)
        Me.TabDopInfo.Controls.Add(Me.GBoxKONTR_SROK)
        Me.TabDopInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabDopInfo.Name = "TabDopInfo"
        Me.TabDopInfo.Size = New System.Drawing.Size(730, 546)
        Me.TabDopInfo.TabIndex = 1
        Me.TabDopInfo.Text = "2. Дополнительная информация"
        Me.TabDopInfo.ToolTipText = "Дополнительная информация"
        '
        'tbPR1_DU
        '
        Me.tbPR1_DU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPR1_DU.Location = New System.Drawing.Point(396, 77)
        Me.tbPR1_DU.Name = "tbPR1_DU"
        Me.tbPR1_DU.ReadOnly = True
        Me.tbPR1_DU.Size = New System.Drawing.Size(324, 20)
        Me.tbPR1_DU.TabIndex = 198
        '
        'tbPR_DU
        '
        Me.tbPR_DU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPR_DU.Location = New System.Drawing.Point(396, 54)
        Me.tbPR_DU.Name = "tbPR_DU"
        Me.tbPR_DU.ReadOnly = True
        Me.tbPR_DU.Size = New System.Drawing.Size(324, 20)
        Me.tbPR_DU.TabIndex = 197
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(16, 77)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(374, 36)
        Me.Label69.TabIndex = 196
        Me.Label69.Text = "Признак завышения стоимости ввозимых на территорию РФ товаров относительно их рын" & _
    "очной стоимости"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Silver
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(16, 54)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(374, 20)
        Me.Label68.TabIndex = 195
        Me.Label68.Text = "Признак особенностей учёта информации по ДТ"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_PERERAB
        '
        Me.chkPR_PERERAB.Location = New System.Drawing.Point(660, 33)
        Me.chkPR_PERERAB.Name = "chkPR_PERERAB"
        Me.chkPR_PERERAB.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_PERERAB.TabIndex = 177
        Me.chkPR_PERERAB.TabStop = False
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Silver
        Me.Label63.Location = New System.Drawing.Point(347, 30)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(307, 20)
        Me.Label63.TabIndex = 178
        Me.Label63.Text = "Продукт переработки или ремонт оборудования"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_PDT
        '
        Me.chkPR_PDT.Location = New System.Drawing.Point(312, 32)
        Me.chkPR_PDT.Name = "chkPR_PDT"
        Me.chkPR_PDT.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_PDT.TabIndex = 3
        Me.chkPR_PDT.TabStop = False
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Silver
        Me.Label59.Location = New System.Drawing.Point(16, 30)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(290, 20)
        Me.Label59.TabIndex = 176
        Me.Label59.Text = "Предварительное декларирование товаров"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_STAT
        '
        Me.tbD_PRED_STAT.Enabled = False
        Me.tbD_PRED_STAT.Location = New System.Drawing.Point(574, 193)
        Me.tbD_PRED_STAT.MaxLength = 10
        Me.tbD_PRED_STAT.Name = "tbD_PRED_STAT"
        Me.tbD_PRED_STAT.Size = New System.Drawing.Size(97, 20)
        Me.tbD_PRED_STAT.TabIndex = 7
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(16, 193)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(552, 20)
        Me.Label45.TabIndex = 166
        Me.Label45.Text = "Дата представления статистической формы учёта перемещения товаров"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb168T
        '
        Me.gb168T.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb168T.Controls.Add(Me.tbD_TAX)
        Me.gb168T.Controls.Add(Me.Label44)
        Me.gb168T.Controls.Add(Me.tbD_PRED_TAX)
        Me.gb168T.Controls.Add(Me.Label43)
        Me.gb168T.Controls.Add(Me.tbKONTR_SROK_168T)
        Me.gb168T.Controls.Add(Me.Label42)
        Me.gb168T.Controls.Add(Me.tbD_VVOZ_TOV)
        Me.gb168T.Controls.Add(Me.lbD_VVOZ_TOV)
        Me.gb168T.Enabled = False
        Me.gb168T.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb168T.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb168T.Location = New System.Drawing.Point(8, 116)
        Me.gb168T.Name = "gb168T"
        Me.gb168T.Size = New System.Drawing.Size(711, 73)
        Me.gb168T.TabIndex = 3
        Me.gb168T.TabStop = False
        Me.gb168T.Text = "Информация о ввозе товаров на территорию РФ и уплате косвенных налогов по ним"
        '
        'tbD_TAX
        '
        Me.tbD_TAX.Location = New System.Drawing.Point(566, 40)
        Me.tbD_TAX.MaxLength = 10
        Me.tbD_TAX.Name = "tbD_TAX"
        Me.tbD_TAX.Size = New System.Drawing.Size(97, 20)
        Me.tbD_TAX.TabIndex = 6
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Silver
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(357, 40)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(203, 20)
        Me.Label44.TabIndex = 19
        Me.Label44.Text = "Дата уплаты косвенных налогов"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_TAX
        '
        Me.tbD_PRED_TAX.Location = New System.Drawing.Point(254, 40)
        Me.tbD_PRED_TAX.MaxLength = 10
        Me.tbD_PRED_TAX.Name = "tbD_PRED_TAX"
        Me.tbD_PRED_TAX.Size = New System.Drawing.Size(97, 20)
        Me.tbD_PRED_TAX.TabIndex = 5
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(8, 40)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(240, 28)
        Me.Label43.TabIndex = 17
        Me.Label43.Text = "Дата представления в налоговый орган заявления о ввозе товаров "
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKONTR_SROK_168T
        '
        Me.tbKONTR_SROK_168T.Location = New System.Drawing.Point(566, 15)
        Me.tbKONTR_SROK_168T.MaxLength = 10
        Me.tbKONTR_SROK_168T.Name = "tbKONTR_SROK_168T"
        Me.tbKONTR_SROK_168T.ReadOnly = True
        Me.tbKONTR_SROK_168T.Size = New System.Drawing.Size(97, 20)
        Me.tbKONTR_SROK_168T.TabIndex = 4
        Me.tbKONTR_SROK_168T.TabStop = False
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(357, 15)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(203, 20)
        Me.Label42.TabIndex = 15
        Me.Label42.Text = "Контрольный срок "
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_VVOZ_TOV
        '
        Me.tbD_VVOZ_TOV.Location = New System.Drawing.Point(254, 15)
        Me.tbD_VVOZ_TOV.MaxLength = 10
        Me.tbD_VVOZ_TOV.Name = "tbD_VVOZ_TOV"
        Me.tbD_VVOZ_TOV.Size = New System.Drawing.Size(97, 20)
        Me.tbD_VVOZ_TOV.TabIndex = 4
        '
        'lbD_VVOZ_TOV
        '
        Me.lbD_VVOZ_TOV.BackColor = System.Drawing.Color.Silver
        Me.lbD_VVOZ_TOV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbD_VVOZ_TOV.Location = New System.Drawing.Point(8, 15)
        Me.lbD_VVOZ_TOV.Name = "lbD_VVOZ_TOV"
        Me.lbD_VVOZ_TOV.Size = New System.Drawing.Size(240, 20)
        Me.lbD_VVOZ_TOV.TabIndex = 14
        Me.lbD_VVOZ_TOV.Text = "Дата ввоза товаров"
        Me.lbD_VVOZ_TOV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_134
        '
        Me.chkPR_134.Location = New System.Drawing.Point(660, 12)
        Me.chkPR_134.Name = "chkPR_134"
        Me.chkPR_134.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_134.TabIndex = 2
        Me.chkPR_134.TabStop = False
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.Location = New System.Drawing.Point(347, 7)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(307, 20)
        Me.Label41.TabIndex = 164
        Me.Label41.Text = "Оформление на основании 138-И пункта 13.4"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbLoad
        '
        Me.gbLoad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbLoad.Controls.Add(Me.tbSPR_GUID)
        Me.gbLoad.Controls.Add(Me.txtSPR_GUID)
        Me.gbLoad.Controls.Add(Me.tbU_ISB_ID)
        Me.gbLoad.Controls.Add(Me.txtU_ISB_ID)
        Me.gbLoad.Controls.Add(Me.tbD_LOAD)
        Me.gbLoad.Controls.Add(Me.txtD_LOAD)
        Me.gbLoad.Controls.Add(Me.txtD_AUTHORISE)
        Me.gbLoad.Controls.Add(Me.tbD_AUTHORISE)
        Me.gbLoad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbLoad.Location = New System.Drawing.Point(8, 408)
        Me.gbLoad.Name = "gbLoad"
        Me.gbLoad.Size = New System.Drawing.Size(712, 91)
        Me.gbLoad.TabIndex = 10
        Me.gbLoad.TabStop = False
        Me.gbLoad.Text = "Информация о загрузке документа из другой информационной системы"
        '
        'tbSPR_GUID
        '
        Me.tbSPR_GUID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSPR_GUID.Location = New System.Drawing.Point(286, 39)
        Me.tbSPR_GUID.MaxLength = 40
        Me.tbSPR_GUID.Name = "tbSPR_GUID"
        Me.tbSPR_GUID.Size = New System.Drawing.Size(419, 20)
        Me.tbSPR_GUID.TabIndex = 89
        '
        'txtSPR_GUID
        '
        Me.txtSPR_GUID.BackColor = System.Drawing.Color.Silver
        Me.txtSPR_GUID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSPR_GUID.Location = New System.Drawing.Point(8, 39)
        Me.txtSPR_GUID.Name = "txtSPR_GUID"
        Me.txtSPR_GUID.Size = New System.Drawing.Size(272, 20)
        Me.txtSPR_GUID.TabIndex = 90
        Me.txtSPR_GUID.Text = "Уникальный идентификатор справки"
        Me.txtSPR_GUID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbU_ISB_ID
        '
        Me.tbU_ISB_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbU_ISB_ID.Location = New System.Drawing.Point(286, 63)
        Me.tbU_ISB_ID.MaxLength = 40
        Me.tbU_ISB_ID.Name = "tbU_ISB_ID"
        Me.tbU_ISB_ID.Size = New System.Drawing.Size(419, 20)
        Me.tbU_ISB_ID.TabIndex = 90
        '
        'txtU_ISB_ID
        '
        Me.txtU_ISB_ID.BackColor = System.Drawing.Color.Silver
        Me.txtU_ISB_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtU_ISB_ID.Location = New System.Drawing.Point(8, 63)
        Me.txtU_ISB_ID.Name = "txtU_ISB_ID"
        Me.txtU_ISB_ID.Size = New System.Drawing.Size(272, 20)
        Me.txtU_ISB_ID.TabIndex = 88
        Me.txtU_ISB_ID.Text = "Уникальный идентификатор ПД"
        Me.txtU_ISB_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_LOAD
        '
        Me.tbD_LOAD.Location = New System.Drawing.Point(163, 15)
        Me.tbD_LOAD.MaxLength = 10
        Me.tbD_LOAD.Name = "tbD_LOAD"
        Me.tbD_LOAD.ReadOnly = True
        Me.tbD_LOAD.Size = New System.Drawing.Size(160, 20)
        Me.tbD_LOAD.TabIndex = 18
        Me.tbD_LOAD.TabStop = False
        '
        'txtD_LOAD
        '
        Me.txtD_LOAD.BackColor = System.Drawing.Color.Silver
        Me.txtD_LOAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD_LOAD.Location = New System.Drawing.Point(8, 15)
        Me.txtD_LOAD.Name = "txtD_LOAD"
        Me.txtD_LOAD.Size = New System.Drawing.Size(152, 20)
        Me.txtD_LOAD.TabIndex = 19
        Me.txtD_LOAD.Text = "Дата и время загрузки"
        Me.txtD_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD_AUTHORISE
        '
        Me.txtD_AUTHORISE.BackColor = System.Drawing.Color.Silver
        Me.txtD_AUTHORISE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD_AUTHORISE.Location = New System.Drawing.Point(336, 15)
        Me.txtD_AUTHORISE.Name = "txtD_AUTHORISE"
        Me.txtD_AUTHORISE.Size = New System.Drawing.Size(184, 20)
        Me.txtD_AUTHORISE.TabIndex = 20
        Me.txtD_AUTHORISE.Text = "Дата и время авторизации"
        Me.txtD_AUTHORISE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_AUTHORISE
        '
        Me.tbD_AUTHORISE.Location = New System.Drawing.Point(526, 15)
        Me.tbD_AUTHORISE.MaxLength = 10
        Me.tbD_AUTHORISE.Name = "tbD_AUTHORISE"
        Me.tbD_AUTHORISE.ReadOnly = True
        Me.tbD_AUTHORISE.Size = New System.Drawing.Size(179, 20)
        Me.tbD_AUTHORISE.TabIndex = 19
        Me.tbD_AUTHORISE.TabStop = False
        '
        'gbSELNEZO
        '
        Me.gbSELNEZO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSELNEZO.Controls.Add(Me.tbNPP_SELNEZO)
        Me.gbSELNEZO.Controls.Add(Me.tbSPR_ID_SELNEZO)
        Me.gbSELNEZO.Controls.Add(Me.Label21)
        Me.gbSELNEZO.Controls.Add(Me.Label22)
        Me.gbSELNEZO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbSELNEZO.Location = New System.Drawing.Point(8, 500)
        Me.gbSELNEZO.Name = "gbSELNEZO"
        Me.gbSELNEZO.Size = New System.Drawing.Size(711, 42)
        Me.gbSELNEZO.TabIndex = 50
        Me.gbSELNEZO.TabStop = False
        Me.gbSELNEZO.Text = "Информация о документе в ВК УВЭД"
        '
        'tbNPP_SELNEZO
        '
        Me.tbNPP_SELNEZO.Location = New System.Drawing.Point(286, 16)
        Me.tbNPP_SELNEZO.Name = "tbNPP_SELNEZO"
        Me.tbNPP_SELNEZO.ReadOnly = True
        Me.tbNPP_SELNEZO.Size = New System.Drawing.Size(66, 20)
        Me.tbNPP_SELNEZO.TabIndex = 53
        Me.tbNPP_SELNEZO.TabStop = False
        '
        'tbSPR_ID_SELNEZO
        '
        Me.tbSPR_ID_SELNEZO.Location = New System.Drawing.Point(118, 16)
        Me.tbSPR_ID_SELNEZO.Name = "tbSPR_ID_SELNEZO"
        Me.tbSPR_ID_SELNEZO.ReadOnly = True
        Me.tbSPR_ID_SELNEZO.Size = New System.Drawing.Size(66, 20)
        Me.tbSPR_ID_SELNEZO.TabIndex = 51
        Me.tbSPR_ID_SELNEZO.TabStop = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(104, 20)
        Me.Label21.TabIndex = 19
        Me.Label21.Text = "Справка №"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(192, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 20)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Строка №"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBoxPS_DR
        '
        Me.GBoxPS_DR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxPS_DR.Controls.Add(Me.tbN_KOR_GTD)
        Me.GBoxPS_DR.Controls.Add(Me.Label66)
        Me.GBoxPS_DR.Controls.Add(Me.btnShowGTD)
        Me.GBoxPS_DR.Controls.Add(Me.Label34)
        Me.GBoxPS_DR.Controls.Add(Me.btnPrimShow)
        Me.GBoxPS_DR.Controls.Add(Me.tbPRIM_VBK_GR12)
        Me.GBoxPS_DR.Controls.Add(Me.Label24)
        Me.GBoxPS_DR.Controls.Add(Me.chkKOR_GTD)
        Me.GBoxPS_DR.Controls.Add(Me.tbLAST_D_LOAD_GTD)
        Me.GBoxPS_DR.Controls.Add(Me.Label53)
        Me.GBoxPS_DR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBoxPS_DR.Location = New System.Drawing.Point(8, 286)
        Me.GBoxPS_DR.Name = "GBoxPS_DR"
        Me.GBoxPS_DR.Size = New System.Drawing.Size(711, 120)
        Me.GBoxPS_DR.TabIndex = 13
        Me.GBoxPS_DR.TabStop = False
        Me.GBoxPS_DR.Text = "Информация о загрузке ДТ из ФТС России"
        '
        'tbN_KOR_GTD
        '
        Me.tbN_KOR_GTD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KOR_GTD.Location = New System.Drawing.Point(526, 67)
        Me.tbN_KOR_GTD.MaxLength = 0
        Me.tbN_KOR_GTD.Name = "tbN_KOR_GTD"
        Me.tbN_KOR_GTD.ReadOnly = True
        Me.tbN_KOR_GTD.Size = New System.Drawing.Size(176, 20)
        Me.tbN_KOR_GTD.TabIndex = 27
        Me.tbN_KOR_GTD.TabStop = False
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Silver
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label66.Location = New System.Drawing.Point(8, 67)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(512, 20)
        Me.Label66.TabIndex = 26
        Me.Label66.Text = "Номер корректировки ДТ (ранее переданной таможенными органами) с 28.12.2015"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnShowGTD
        '
        Me.btnShowGTD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowGTD.Enabled = False
        Me.btnShowGTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnShowGTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShowGTD.Location = New System.Drawing.Point(591, 15)
        Me.btnShowGTD.Name = "btnShowGTD"
        Me.btnShowGTD.Size = New System.Drawing.Size(111, 22)
        Me.btnShowGTD.TabIndex = 25
        Me.btnShowGTD.Text = "Детализация ДТ"
        Me.btnShowGTD.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 41)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(512, 20)
        Me.Label34.TabIndex = 21
        Me.Label34.Text = "Признак изменения ДТ (ранее переданной таможенными органами)"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM_VBK_GR12
        '
        Me.tbPRIM_VBK_GR12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_VBK_GR12.Location = New System.Drawing.Point(451, 92)
        Me.tbPRIM_VBK_GR12.MaxLength = 0
        Me.tbPRIM_VBK_GR12.Name = "tbPRIM_VBK_GR12"
        Me.tbPRIM_VBK_GR12.ReadOnly = True
        Me.tbPRIM_VBK_GR12.Size = New System.Drawing.Size(222, 20)
        Me.tbPRIM_VBK_GR12.TabIndex = 16
        Me.tbPRIM_VBK_GR12.TabStop = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(8, 92)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(437, 20)
        Me.Label24.TabIndex = 20
        Me.Label24.Text = "Дополнительная информация по ДТ (графа 12 в разделе III ВБК)"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkKOR_GTD
        '
        Me.chkKOR_GTD.Enabled = False
        Me.chkKOR_GTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkKOR_GTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKOR_GTD.Location = New System.Drawing.Point(526, 45)
        Me.chkKOR_GTD.Name = "chkKOR_GTD"
        Me.chkKOR_GTD.Size = New System.Drawing.Size(15, 14)
        Me.chkKOR_GTD.TabIndex = 15
        Me.chkKOR_GTD.TabStop = False
        '
        'tbLAST_D_LOAD_GTD
        '
        Me.tbLAST_D_LOAD_GTD.Location = New System.Drawing.Point(253, 16)
        Me.tbLAST_D_LOAD_GTD.MaxLength = 10
        Me.tbLAST_D_LOAD_GTD.Name = "tbLAST_D_LOAD_GTD"
        Me.tbLAST_D_LOAD_GTD.ReadOnly = True
        Me.tbLAST_D_LOAD_GTD.Size = New System.Drawing.Size(97, 20)
        Me.tbLAST_D_LOAD_GTD.TabIndex = 14
        Me.tbLAST_D_LOAD_GTD.TabStop = False
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Silver
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(8, 16)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(240, 20)
        Me.Label53.TabIndex = 10
        Me.Label53.Text = "Дата последней загрузки"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBoxKONTR_SROK
        '
        Me.GBoxKONTR_SROK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxKONTR_SROK.Controls.Add(Me.LbForFocus2)
        Me.GBoxKONTR_SROK.Controls.Add(Me.LbForFocus)
        Me.GBoxKONTR_SROK.Controls.Add(Me.tbD_KONTR_SROK)
        Me.GBoxKONTR_SROK.Controls.Add(Me.cmbKONTR_SROK)
        Me.GBoxKONTR_SROK.Controls.Add(Me.Label55)
        Me.GBoxKONTR_SROK.Controls.Add(Me.tbKONTR_SROK_PS)
        Me.GBoxKONTR_SROK.Controls.Add(Me.tbKONTR_SROK_DOGOVOR)
        Me.GBoxKONTR_SROK.Controls.Add(Me.Label54)
        Me.GBoxKONTR_SROK.Controls.Add(Me.Label23)
        Me.GBoxKONTR_SROK.Controls.Add(Me.Label50)
        Me.GBoxKONTR_SROK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GBoxKONTR_SROK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBoxKONTR_SROK.Location = New System.Drawing.Point(8, 215)
        Me.GBoxKONTR_SROK.Name = "GBoxKONTR_SROK"
        Me.GBoxKONTR_SROK.Size = New System.Drawing.Size(711, 70)
        Me.GBoxKONTR_SROK.TabIndex = 3
        Me.GBoxKONTR_SROK.TabStop = False
        Me.GBoxKONTR_SROK.Text = "Контрактные сроки"
        '
        'LbForFocus2
        '
        Me.LbForFocus2.Location = New System.Drawing.Point(668, 15)
        Me.LbForFocus2.Name = "LbForFocus2"
        Me.LbForFocus2.Size = New System.Drawing.Size(10, 23)
        Me.LbForFocus2.TabIndex = 167
        '
        'LbForFocus
        '
        Me.LbForFocus.Location = New System.Drawing.Point(675, 42)
        Me.LbForFocus.Name = "LbForFocus"
        Me.LbForFocus.Size = New System.Drawing.Size(8, 23)
        Me.LbForFocus.TabIndex = 150
        '
        'tbD_KONTR_SROK
        '
        Me.tbD_KONTR_SROK.Location = New System.Drawing.Point(565, 39)
        Me.tbD_KONTR_SROK.MaxLength = 10
        Me.tbD_KONTR_SROK.Name = "tbD_KONTR_SROK"
        Me.tbD_KONTR_SROK.Size = New System.Drawing.Size(97, 20)
        Me.tbD_KONTR_SROK.TabIndex = 9
        '
        'cmbKONTR_SROK
        '
        Me.cmbKONTR_SROK.Location = New System.Drawing.Point(253, 39)
        Me.cmbKONTR_SROK.MaxLength = 4
        Me.cmbKONTR_SROK.Name = "cmbKONTR_SROK"
        Me.cmbKONTR_SROK.Size = New System.Drawing.Size(97, 21)
        Me.cmbKONTR_SROK.TabIndex = 8
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Silver
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(8, 39)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(240, 21)
        Me.Label55.TabIndex = 13
        Me.Label55.Text = "Контрактный срок по ПД"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKONTR_SROK_PS
        '
        Me.tbKONTR_SROK_PS.Location = New System.Drawing.Point(565, 14)
        Me.tbKONTR_SROK_PS.MaxLength = 0
        Me.tbKONTR_SROK_PS.Name = "tbKONTR_SROK_PS"
        Me.tbKONTR_SROK_PS.ReadOnly = True
        Me.tbKONTR_SROK_PS.Size = New System.Drawing.Size(97, 20)
        Me.tbKONTR_SROK_PS.TabIndex = 5
        Me.tbKONTR_SROK_PS.TabStop = False
        '
        'tbKONTR_SROK_DOGOVOR
        '
        Me.tbKONTR_SROK_DOGOVOR.Location = New System.Drawing.Point(253, 14)
        Me.tbKONTR_SROK_DOGOVOR.MaxLength = 0
        Me.tbKONTR_SROK_DOGOVOR.Name = "tbKONTR_SROK_DOGOVOR"
        Me.tbKONTR_SROK_DOGOVOR.ReadOnly = True
        Me.tbKONTR_SROK_DOGOVOR.Size = New System.Drawing.Size(97, 20)
        Me.tbKONTR_SROK_DOGOVOR.TabIndex = 4
        Me.tbKONTR_SROK_DOGOVOR.TabStop = False
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Silver
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(357, 14)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(203, 20)
        Me.Label54.TabIndex = 12
        Me.Label54.Text = "Контрактный срок по ПС "
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(8, 14)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(240, 20)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "Контрактный срок по Контракту  "
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Silver
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(357, 39)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(203, 28)
        Me.Label50.TabIndex = 14
        Me.Label50.Text = "Дата истечения контрактного срока по ПД"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabUpolnom
        '
        Me.TabUpolnom.Controls.Add(Me.GroupBox7)
        Me.TabUpolnom.Controls.Add(Me.GroupBox6)
        Me.TabUpolnom.Controls.Add(Me.GroupBox5)
        Me.TabUpolnom.Location = New System.Drawing.Point(4, 22)
        Me.TabUpolnom.Name = "TabUpolnom"
        Me.TabUpolnom.Size = New System.Drawing.Size(730, 546)
        Me.TabUpolnom.TabIndex = 3
        Me.TabUpolnom.Text = "3. Подписи уполномоченных лиц"
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.cmbFIOUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.tbDOLUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(8, 168)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(711, 72)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Уполномоченное лицо резидента, наделенное правом второй подписи"
        '
        'cmbFIOUpolnomR2
        '
        Me.cmbFIOUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR2.Location = New System.Drawing.Point(112, 44)
        Me.cmbFIOUpolnomR2.MaxLength = 100
        Me.cmbFIOUpolnomR2.Name = "cmbFIOUpolnomR2"
        Me.cmbFIOUpolnomR2.Size = New System.Drawing.Size(591, 21)
        Me.cmbFIOUpolnomR2.TabIndex = 8
        '
        'tbDOLUpolnomR2
        '
        Me.tbDOLUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR2.Location = New System.Drawing.Point(112, 20)
        Me.tbDOLUpolnomR2.MaxLength = 100
        Me.tbDOLUpolnomR2.Name = "tbDOLUpolnomR2"
        Me.tbDOLUpolnomR2.Size = New System.Drawing.Size(591, 20)
        Me.tbDOLUpolnomR2.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Silver
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(8, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(96, 20)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "Должность"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Silver
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(8, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(96, 21)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Ф.И.О."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.tbDOLUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.cmbFIOUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(711, 72)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Уполномоченное лицо резидента, наделенное правом первой подписи"
        '
        'tbDOLUpolnomR1
        '
        Me.tbDOLUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR1.Location = New System.Drawing.Point(112, 20)
        Me.tbDOLUpolnomR1.MaxLength = 100
        Me.tbDOLUpolnomR1.Name = "tbDOLUpolnomR1"
        Me.tbDOLUpolnomR1.Size = New System.Drawing.Size(591, 20)
        Me.tbDOLUpolnomR1.TabIndex = 4
        '
        'cmbFIOUpolnomR1
        '
        Me.cmbFIOUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR1.Location = New System.Drawing.Point(112, 44)
        Me.cmbFIOUpolnomR1.MaxLength = 100
        Me.cmbFIOUpolnomR1.Name = "cmbFIOUpolnomR1"
        Me.cmbFIOUpolnomR1.Size = New System.Drawing.Size(591, 21)
        Me.cmbFIOUpolnomR1.TabIndex = 5
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Silver
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 44)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(96, 21)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Ф.И.О."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(96, 20)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Должность"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.tbDOLUpolnomB)
        Me.GroupBox5.Controls.Add(Me.cmbFIOUpolnomB)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(711, 72)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Уполномоченное лицо банка"
        '
        'tbDOLUpolnomB
        '
        Me.tbDOLUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomB.Location = New System.Drawing.Point(112, 20)
        Me.tbDOLUpolnomB.MaxLength = 100
        Me.tbDOLUpolnomB.Name = "tbDOLUpolnomB"
        Me.tbDOLUpolnomB.Size = New System.Drawing.Size(591, 20)
        Me.tbDOLUpolnomB.TabIndex = 1
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(112, 44)
        Me.cmbFIOUpolnomB.MaxLength = 100
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(591, 21)
        Me.cmbFIOUpolnomB.TabIndex = 2
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Silver
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 44)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(96, 21)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Ф.И.О."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 20)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Должность"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(34, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(201, 20)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Дата принятия справки Банком"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbD_ACCEPT
        '
        Me.tbD_ACCEPT.Location = New System.Drawing.Point(243, 80)
        Me.tbD_ACCEPT.MaxLength = 10
        Me.tbD_ACCEPT.Name = "tbD_ACCEPT"
        Me.tbD_ACCEPT.Size = New System.Drawing.Size(104, 20)
        Me.tbD_ACCEPT.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.Label80)
        Me.GroupBox2.Controls.Add(Me.tbN_KOR)
        Me.GroupBox2.Controls.Add(Me.chkKOR)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(416, 32)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(287, 70)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Информация о корректировке"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(6, 17)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(176, 20)
        Me.Label46.TabIndex = 138
        Me.Label46.Text = "Признак корректировки"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Silver
        Me.Label80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label80.Location = New System.Drawing.Point(6, 42)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(176, 20)
        Me.Label80.TabIndex = 137
        Me.Label80.Text = "Порядковый номер"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KOR
        '
        Me.tbN_KOR.Location = New System.Drawing.Point(187, 42)
        Me.tbN_KOR.MaxLength = 10
        Me.tbN_KOR.Name = "tbN_KOR"
        Me.tbN_KOR.Size = New System.Drawing.Size(90, 20)
        Me.tbN_KOR.TabIndex = 6
        '
        'FrmSPR_CONFIRMD_138I
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmbExit
        Me.ClientSize = New System.Drawing.Size(754, 714)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbD_ACCEPT)
        Me.Controls.Add(Me.TabSPR_CONFIRM)
        Me.Controls.Add(Me.LN_PS)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.tbD_PRED_BANK)
        Me.Controls.Add(Me.tbD_PRED)
        Me.Controls.Add(Me.tbNumberSpravki)
        Me.Controls.Add(Me.btnTuner)
        Me.Controls.Add(Me.BtnAutor)
        Me.Controls.Add(Me.cmbExit)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.Resources.ico_SPD
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(656, 616)
        Me.Name = "FrmSPR_CONFIRMD_138I"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GBoxOsnov.ResumeLayout(False)
        Me.GBoxOsnov.PerformLayout()
        CType(Me.btnPR_NOT_SALDO_Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPR_NOT_CALC_Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrim_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSPR_CONFIRM.ResumeLayout(False)
        Me.TabOSNOV.ResumeLayout(False)
        Me.TabOSNOV.PerformLayout()
        Me.TabDopInfo.ResumeLayout(False)
        Me.TabDopInfo.PerformLayout()
        Me.gb168T.ResumeLayout(False)
        Me.gb168T.PerformLayout()
        Me.gbLoad.ResumeLayout(False)
        Me.gbLoad.PerformLayout()
        Me.gbSELNEZO.ResumeLayout(False)
        Me.gbSELNEZO.PerformLayout()
        Me.GBoxPS_DR.ResumeLayout(False)
        Me.GBoxPS_DR.PerformLayout()
        Me.GBoxKONTR_SROK.ResumeLayout(False)
        Me.GBoxKONTR_SROK.PerformLayout()
        Me.TabUpolnom.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

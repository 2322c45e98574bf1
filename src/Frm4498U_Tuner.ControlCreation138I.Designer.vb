Partial Class Frm4498U_Tuner
    Inherits System.Windows.Forms.Form

    'ПРИМЕЧАНИЕ: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grb173_19_1_3 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_173_19_1_3 = New System.Windows.Forms.PictureBox()
        Me.chk173_19_1_3 = New System.Windows.Forms.CheckBox()
        Me.grb138_9_1_2 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_9_1_2 = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chk138_9_1_2 = New System.Windows.Forms.CheckBox()
        Me.grb138_2_6 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_2_6 = New System.Windows.Forms.PictureBox()
        Me.rb138_2_6_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_2_6_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_2_6 = New System.Windows.Forms.CheckBox()
        Me.grb138_3_11 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_3_11 = New System.Windows.Forms.PictureBox()
        Me.rb138_3_11_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_3_11_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_3_11 = New System.Windows.Forms.CheckBox()
        Me.grb138_2_5 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_2_5 = New System.Windows.Forms.PictureBox()
        Me.rb138_2_5_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_2_5_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_2_5 = New System.Windows.Forms.CheckBox()
        Me.grb138_3_10 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_3_10 = New System.Windows.Forms.PictureBox()
        Me.rb138_3_10_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_3_10_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_3_10 = New System.Windows.Forms.CheckBox()
        Me.grb138_3_8 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_3_8 = New System.Windows.Forms.PictureBox()
        Me.rb138_3_8_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_3_8_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_3_8 = New System.Windows.Forms.CheckBox()
        Me.grb138_6_12_4 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_6_12_4 = New System.Windows.Forms.PictureBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chk138_6_12_4 = New System.Windows.Forms.CheckBox()
        Me.grb138_6_12_1 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_6_12_1 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chk138_6_12_1 = New System.Windows.Forms.CheckBox()
        Me.grb138_14_2 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_14_2 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chk138_14_2 = New System.Windows.Forms.CheckBox()
        Me.grb138_9_8 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_9_8 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chk138_9_8 = New System.Windows.Forms.CheckBox()
        Me.grb138_8_8 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_8_8 = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chk138_8_8 = New System.Windows.Forms.CheckBox()
        Me.grb138_8_4 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_8_4 = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chk138_8_4 = New System.Windows.Forms.CheckBox()
        Me.grb138_6_5_7 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_6_5_7 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chk138_6_5_7 = New System.Windows.Forms.CheckBox()
        Me.grb138_6_5_6 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_6_5_6 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chk138_6_5_6 = New System.Windows.Forms.CheckBox()
        Me.grb138_6_5_5 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_6_5_5 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chk138_6_5_5 = New System.Windows.Forms.CheckBox()
        Me.grb138_6_5_4 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_6_5_4 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chk138_6_5_4 = New System.Windows.Forms.CheckBox()
        Me.grb138_6_5_3 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_6_5_3 = New System.Windows.Forms.PictureBox()
        Me.rb138_6_5_3_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_6_5_3_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_6_5_3 = New System.Windows.Forms.CheckBox()
        Me.grb138_6_5_2 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_6_5_2 = New System.Windows.Forms.PictureBox()
        Me.rb138_6_5_2_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_6_5_2_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_6_5_2 = New System.Windows.Forms.CheckBox()
        Me.grb138_6_5_1 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_6_5_1 = New System.Windows.Forms.PictureBox()
        Me.rb138_6_5_1_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_6_5_1_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_6_5_1 = New System.Windows.Forms.CheckBox()
        Me.grb173_19_1_2 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_173_19_1_2 = New System.Windows.Forms.PictureBox()
        Me.chk173_19_1_2 = New System.Windows.Forms.CheckBox()
        Me.grb173_19_1_1 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_173_19_1_1 = New System.Windows.Forms.PictureBox()
        Me.chk173_19_1_1 = New System.Windows.Forms.CheckBox()
        Me.grb138_16_3 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_16_3 = New System.Windows.Forms.PictureBox()
        Me.rb138_16_3_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_16_3_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_16_3 = New System.Windows.Forms.CheckBox()
        Me.grb138_12_6 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_12_6 = New System.Windows.Forms.PictureBox()
        Me.rb138_12_6_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_12_6_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_12_6 = New System.Windows.Forms.CheckBox()
        Me.grb138_12_5 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_12_5 = New System.Windows.Forms.PictureBox()
        Me.rb138_12_5_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_12_5_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_12_5 = New System.Windows.Forms.CheckBox()
        Me.grb138_11_10 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_11_10 = New System.Windows.Forms.PictureBox()
        Me.rb138_11_10_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_11_10_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_11_10 = New System.Windows.Forms.CheckBox()
        Me.grb138_9_7 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_9_7 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chk138_9_7 = New System.Windows.Forms.CheckBox()
        Me.grb138_9_2_2 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_9_2_2 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chk138_9_2_2 = New System.Windows.Forms.CheckBox()
        Me.grb138_9_2_1 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_9_2_1 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chk138_9_2_1 = New System.Windows.Forms.CheckBox()
        Me.grb138_3_15 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_3_15 = New System.Windows.Forms.PictureBox()
        Me.rb138_3_15_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_3_15_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_3_15 = New System.Windows.Forms.CheckBox()
        Me.grb138_2_9 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_2_9 = New System.Windows.Forms.PictureBox()
        Me.rb138_2_9_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_2_9_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_2_9 = New System.Windows.Forms.CheckBox()
        Me.grb138_2_3 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_2_3 = New System.Windows.Forms.PictureBox()
        Me.rb138_2_3_OPL = New System.Windows.Forms.RadioButton()
        Me.rb138_2_3_SPR = New System.Windows.Forms.RadioButton()
        Me.chk138_2_3 = New System.Windows.Forms.CheckBox()
        Me.gb117_3_15 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_117_3_15 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chk117_3_15 = New System.Windows.Forms.CheckBox()
        Me.gb258_2_17 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_258_2_17 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chk258_2_17 = New System.Windows.Forms.CheckBox()
        Me.gb117_4_10 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_117_4_10 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chk117_4_10 = New System.Windows.Forms.CheckBox()
        Me.gb258_2_7 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_258_2_7 = New System.Windows.Forms.PictureBox()
        Me.rb258_2_7_OPL = New System.Windows.Forms.RadioButton()
        Me.rb258_2_7_SPR = New System.Windows.Forms.RadioButton()
        Me.chk258_2_7 = New System.Windows.Forms.CheckBox()
        Me.gb258_2_4 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_258_2_4 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chk258_2_4 = New System.Windows.Forms.CheckBox()
        Me.gb117_3_14 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_117_3_14 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chk117_3_14 = New System.Windows.Forms.CheckBox()
        Me.gb117_1_3 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_117_1_3 = New System.Windows.Forms.PictureBox()
        Me.rb117_1_3_OPL = New System.Windows.Forms.RadioButton()
        Me.rb117_1_3_SPR = New System.Windows.Forms.RadioButton()
        Me.chk117_1_3 = New System.Windows.Forms.CheckBox()
        Me.chk117_1_3_2 = New System.Windows.Forms.CheckBox()
        Me.chk117_1_3_1 = New System.Windows.Forms.CheckBox()
        Me.gb117_2_4 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_117_2_4 = New System.Windows.Forms.PictureBox()
        Me.rb117_2_4_OPL = New System.Windows.Forms.RadioButton()
        Me.rb117_2_4_SPR = New System.Windows.Forms.RadioButton()
        Me.chk117_2_4 = New System.Windows.Forms.CheckBox()
        Me.btnTunerVIDOP = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY = New System.Windows.Forms.CheckBox()
        Me.chkDATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.TabVIOLATIONS = New System.Windows.Forms.TabControl()
        Me.tab181I = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.gb181I = New System.Windows.Forms.GroupBox()
        Me.grb181_2_24 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_2_24 = New System.Windows.Forms.PictureBox()
        Me.rb181_2_24_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_2_24_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_2_24 = New System.Windows.Forms.CheckBox()
        Me.grb181_10_2_5 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_10_2_5 = New System.Windows.Forms.PictureBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.rb181_10_2_5_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_10_2_5_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_10_2_5 = New System.Windows.Forms.CheckBox()
        Me.grb181_2_23 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_2_23 = New System.Windows.Forms.PictureBox()
        Me.rb181_2_23_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_2_23_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_2_23 = New System.Windows.Forms.CheckBox()
        Me.grb181_7_8 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_7_8 = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.chk181_7_8 = New System.Windows.Forms.CheckBox()
        Me.grb181_5_7_4 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_5_7_4 = New System.Windows.Forms.PictureBox()
        Me.rb181_5_7_4_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_5_7_4_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_5_7_4 = New System.Windows.Forms.CheckBox()
        Me.grb181_8_2_1 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_8_2_1 = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chk181_8_2_1 = New System.Windows.Forms.CheckBox()
        Me.grb181_10_13 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_10_13 = New System.Windows.Forms.PictureBox()
        Me.rb181_10_13_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_10_13_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_10_13 = New System.Windows.Forms.CheckBox()
        Me.grb181_10_11 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_10_11 = New System.Windows.Forms.PictureBox()
        Me.rb181_10_11_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_10_11_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_10_11 = New System.Windows.Forms.CheckBox()
        Me.grb181_2_22 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_2_22 = New System.Windows.Forms.PictureBox()
        Me.rb181_2_22_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_2_22_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_2_22 = New System.Windows.Forms.CheckBox()
        Me.grb181_5_10 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_5_10 = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chk181_5_10 = New System.Windows.Forms.CheckBox()
        Me.grb181_12_1 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_12_1 = New System.Windows.Forms.PictureBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.chk181_12_1 = New System.Windows.Forms.CheckBox()
        Me.grb181_8_8 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_8_8 = New System.Windows.Forms.PictureBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.chk181_8_8 = New System.Windows.Forms.CheckBox()
        Me.grb181_7_9 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_7_9 = New System.Windows.Forms.PictureBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.chk181_7_9 = New System.Windows.Forms.CheckBox()
        Me.grb181_7_4 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_7_4 = New System.Windows.Forms.PictureBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.chk181_7_4 = New System.Windows.Forms.CheckBox()
        Me.grb181_5_7_8 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_5_7_8 = New System.Windows.Forms.PictureBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.chk181_5_7_8 = New System.Windows.Forms.CheckBox()
        Me.grb181_5_7_7 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_5_7_7 = New System.Windows.Forms.PictureBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chk181_5_7_7 = New System.Windows.Forms.CheckBox()
        Me.grb181_5_7_6 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_5_7_6 = New System.Windows.Forms.PictureBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.chk181_5_7_6 = New System.Windows.Forms.CheckBox()
        Me.grb181_5_7_5 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_5_7_5 = New System.Windows.Forms.PictureBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.chk181_5_7_5 = New System.Windows.Forms.CheckBox()
        Me.grb181_5_7_3 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_5_7_3 = New System.Windows.Forms.PictureBox()
        Me.rb181_5_7_3_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_5_7_3_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_5_7_3 = New System.Windows.Forms.CheckBox()
        Me.grb181_5_7_1 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_5_7_1 = New System.Windows.Forms.PictureBox()
        Me.rb181_5_7_1_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_5_7_1_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_5_7_1 = New System.Windows.Forms.CheckBox()
        Me.grb181_5_7_2 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_5_7_2 = New System.Windows.Forms.PictureBox()
        Me.rb181_5_7_2_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_5_7_2_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_5_7_2 = New System.Windows.Forms.CheckBox()
        Me.grb181_14_2 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_14_2 = New System.Windows.Forms.PictureBox()
        Me.rb181_14_2_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_14_2_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_14_2 = New System.Windows.Forms.CheckBox()
        Me.grb181_10_5 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_10_5 = New System.Windows.Forms.PictureBox()
        Me.rb181_10_5_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_10_5_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_10_5 = New System.Windows.Forms.CheckBox()
        Me.grb181_10_4 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_10_4 = New System.Windows.Forms.PictureBox()
        Me.rb181_10_4_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_10_4_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_10_4 = New System.Windows.Forms.CheckBox()
        Me.grb181_8_7 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_8_7 = New System.Windows.Forms.PictureBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.chk181_8_7 = New System.Windows.Forms.CheckBox()
        Me.grb181_8_2_2 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_8_2_2 = New System.Windows.Forms.PictureBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.chk181_8_2_2 = New System.Windows.Forms.CheckBox()
        Me.grb181_2_20 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_2_20 = New System.Windows.Forms.PictureBox()
        Me.rb181_2_20_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_2_20_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_2_20 = New System.Windows.Forms.CheckBox()
        Me.grb181_2_1 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_2_1 = New System.Windows.Forms.PictureBox()
        Me.rb181_2_1_OPL = New System.Windows.Forms.RadioButton()
        Me.rb181_2_1_SPR = New System.Windows.Forms.RadioButton()
        Me.chk181_2_1 = New System.Windows.Forms.CheckBox()
        Me.tab138I = New System.Windows.Forms.TabPage()
        Me.tabUP = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.grb79_2 = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.btnHelp_79_2 = New System.Windows.Forms.PictureBox()
        Me.chk79_2 = New System.Windows.Forms.CheckBox()
        Me.grb79_1 = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.btnHelp_79_1 = New System.Windows.Forms.PictureBox()
        Me.chk79_1 = New System.Windows.Forms.CheckBox()
        Me.tabResol = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.grb2433_4_A = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.btnHelp_2433_4_A = New System.Windows.Forms.PictureBox()
        Me.chk2433_4_A = New System.Windows.Forms.CheckBox()
        Me.grb2433_3_V = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.btnHelp_2433_3_V = New System.Windows.Forms.PictureBox()
        Me.chk2433_3_V = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.grb1681_1_B = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.btnHelp_1681_1_B = New System.Windows.Forms.PictureBox()
        Me.chk1681_1_B = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.grb173_19_1_3.SuspendLayout()
        CType(Me.btnHelp_173_19_1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_9_1_2.SuspendLayout()
        CType(Me.btnHelp_138_9_1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_2_6.SuspendLayout()
        CType(Me.btnHelp_138_2_6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_3_11.SuspendLayout()
        CType(Me.btnHelp_138_3_11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_2_5.SuspendLayout()
        CType(Me.btnHelp_138_2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_3_10.SuspendLayout()
        CType(Me.btnHelp_138_3_10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_3_8.SuspendLayout()
        CType(Me.btnHelp_138_3_8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_6_12_4.SuspendLayout()
        CType(Me.btnHelp_138_6_12_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_6_12_1.SuspendLayout()
        CType(Me.btnHelp_138_6_12_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_14_2.SuspendLayout()
        CType(Me.btnHelp_138_14_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_9_8.SuspendLayout()
        CType(Me.btnHelp_138_9_8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_8_8.SuspendLayout()
        CType(Me.btnHelp_138_8_8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_8_4.SuspendLayout()
        CType(Me.btnHelp_138_8_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_6_5_7.SuspendLayout()
        CType(Me.btnHelp_138_6_5_7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_6_5_6.SuspendLayout()
        CType(Me.btnHelp_138_6_5_6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_6_5_5.SuspendLayout()
        CType(Me.btnHelp_138_6_5_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_6_5_4.SuspendLayout()
        CType(Me.btnHelp_138_6_5_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_6_5_3.SuspendLayout()
        CType(Me.btnHelp_138_6_5_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_6_5_2.SuspendLayout()
        CType(Me.btnHelp_138_6_5_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_6_5_1.SuspendLayout()
        CType(Me.btnHelp_138_6_5_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb173_19_1_2.SuspendLayout()
        CType(Me.btnHelp_173_19_1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb173_19_1_1.SuspendLayout()
        CType(Me.btnHelp_173_19_1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_16_3.SuspendLayout()
        CType(Me.btnHelp_138_16_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_12_6.SuspendLayout()
        CType(Me.btnHelp_138_12_6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_12_5.SuspendLayout()
        CType(Me.btnHelp_138_12_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_11_10.SuspendLayout()
        CType(Me.btnHelp_138_11_10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_9_7.SuspendLayout()
        CType(Me.btnHelp_138_9_7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_9_2_2.SuspendLayout()
        CType(Me.btnHelp_138_9_2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_9_2_1.SuspendLayout()
        CType(Me.btnHelp_138_9_2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_3_15.SuspendLayout()
        CType(Me.btnHelp_138_3_15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_2_9.SuspendLayout()
        CType(Me.btnHelp_138_2_9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb138_2_3.SuspendLayout()
        CType(Me.btnHelp_138_2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb117_3_15.SuspendLayout()
        CType(Me.btnHelp_117_3_15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb258_2_17.SuspendLayout()
        CType(Me.btnHelp_258_2_17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb117_4_10.SuspendLayout()
        CType(Me.btnHelp_117_4_10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb258_2_7.SuspendLayout()
        CType(Me.btnHelp_258_2_7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb258_2_4.SuspendLayout()
        CType(Me.btnHelp_258_2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb117_3_14.SuspendLayout()
        CType(Me.btnHelp_117_3_14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb117_1_3.SuspendLayout()
        CType(Me.btnHelp_117_1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb117_2_4.SuspendLayout()
        CType(Me.btnHelp_117_2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabVIOLATIONS.SuspendLayout()
        Me.tab181I.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gb181I.SuspendLayout()
        Me.grb181_2_24.SuspendLayout()
        CType(Me.btnHelp_181_2_24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_10_2_5.SuspendLayout()
        CType(Me.btnHelp_181_10_2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_2_23.SuspendLayout()
        CType(Me.btnHelp_181_2_23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_7_8.SuspendLayout()
        CType(Me.btnHelp_181_7_8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_5_7_4.SuspendLayout()
        CType(Me.btnHelp_181_5_7_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_8_2_1.SuspendLayout()
        CType(Me.btnHelp_181_8_2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_10_13.SuspendLayout()
        CType(Me.btnHelp_181_10_13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_10_11.SuspendLayout()
        CType(Me.btnHelp_181_10_11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_2_22.SuspendLayout()
        CType(Me.btnHelp_181_2_22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_5_10.SuspendLayout()
        CType(Me.btnHelp_181_5_10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_12_1.SuspendLayout()
        CType(Me.btnHelp_181_12_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_8_8.SuspendLayout()
        CType(Me.btnHelp_181_8_8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_7_9.SuspendLayout()
        CType(Me.btnHelp_181_7_9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_7_4.SuspendLayout()
        CType(Me.btnHelp_181_7_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_5_7_8.SuspendLayout()
        CType(Me.btnHelp_181_5_7_8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_5_7_7.SuspendLayout()
        CType(Me.btnHelp_181_5_7_7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_5_7_6.SuspendLayout()
        CType(Me.btnHelp_181_5_7_6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_5_7_5.SuspendLayout()
        CType(Me.btnHelp_181_5_7_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_5_7_3.SuspendLayout()
        CType(Me.btnHelp_181_5_7_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_5_7_1.SuspendLayout()
        CType(Me.btnHelp_181_5_7_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_5_7_2.SuspendLayout()
        CType(Me.btnHelp_181_5_7_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_14_2.SuspendLayout()
        CType(Me.btnHelp_181_14_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_10_5.SuspendLayout()
        CType(Me.btnHelp_181_10_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_10_4.SuspendLayout()
        CType(Me.btnHelp_181_10_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_8_7.SuspendLayout()
        CType(Me.btnHelp_181_8_7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_8_2_2.SuspendLayout()
        CType(Me.btnHelp_181_8_2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_2_20.SuspendLayout()
        CType(Me.btnHelp_181_2_20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb181_2_1.SuspendLayout()
        CType(Me.btnHelp_181_2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab138I.SuspendLayout()
        Me.tabUP.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grb79_2.SuspendLayout()
        CType(Me.btnHelp_79_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb79_1.SuspendLayout()
        CType(Me.btnHelp_79_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabResol.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.grb2433_4_A.SuspendLayout()
        CType(Me.btnHelp_2433_4_A, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb2433_3_V.SuspendLayout()
        CType(Me.btnHelp_2433_3_V, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb1681_1_B.SuspendLayout()
        CType(Me.btnHelp_1681_1_B, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(11, 729)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 30
        Me.btnSave.Text = "Сохранить"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(559, 729)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 32
        Me.BtnExit.Text = "Выход"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grb173_19_1_3)
        Me.GroupBox1.Controls.Add(Me.grb138_9_1_2)
        Me.GroupBox1.Controls.Add(Me.grb138_2_6)
        Me.GroupBox1.Controls.Add(Me.grb138_3_11)
        Me.GroupBox1.Controls.Add(Me.grb138_2_5)
        Me.GroupBox1.Controls.Add(Me.grb138_3_10)
        Me.GroupBox1.Controls.Add(Me.grb138_3_8)
        Me.GroupBox1.Controls.Add(Me.grb138_6_12_4)
        Me.GroupBox1.Controls.Add(Me.grb138_6_12_1)
        Me.GroupBox1.Controls.Add(Me.grb138_14_2)
        Me.GroupBox1.Controls.Add(Me.grb138_9_8)
        Me.GroupBox1.Controls.Add(Me.grb138_8_8)
        Me.GroupBox1.Controls.Add(Me.grb138_8_4)
        Me.GroupBox1.Controls.Add(Me.grb138_6_5_7)
        Me.GroupBox1.Controls.Add(Me.grb138_6_5_6)
        Me.GroupBox1.Controls.Add(Me.grb138_6_5_5)
        Me.GroupBox1.Controls.Add(Me.grb138_6_5_4)
        Me.GroupBox1.Controls.Add(Me.grb138_6_5_3)
        Me.GroupBox1.Controls.Add(Me.grb138_6_5_2)
        Me.GroupBox1.Controls.Add(Me.grb138_6_5_1)
        Me.GroupBox1.Controls.Add(Me.grb173_19_1_2)
        Me.GroupBox1.Controls.Add(Me.grb173_19_1_1)
        Me.GroupBox1.Controls.Add(Me.grb138_16_3)
        Me.GroupBox1.Controls.Add(Me.grb138_12_6)
        Me.GroupBox1.Controls.Add(Me.grb138_12_5)
        Me.GroupBox1.Controls.Add(Me.grb138_11_10)
        Me.GroupBox1.Controls.Add(Me.grb138_9_7)
        Me.GroupBox1.Controls.Add(Me.grb138_9_2_2)
        Me.GroupBox1.Controls.Add(Me.grb138_9_2_1)
        Me.GroupBox1.Controls.Add(Me.grb138_3_15)
        Me.GroupBox1.Controls.Add(Me.grb138_2_9)
        Me.GroupBox1.Controls.Add(Me.grb138_2_3)
        Me.GroupBox1.Controls.Add(Me.gb117_3_15)
        Me.GroupBox1.Controls.Add(Me.gb258_2_17)
        Me.GroupBox1.Controls.Add(Me.gb117_4_10)
        Me.GroupBox1.Controls.Add(Me.gb258_2_7)
        Me.GroupBox1.Controls.Add(Me.gb258_2_4)
        Me.GroupBox1.Controls.Add(Me.gb117_3_14)
        Me.GroupBox1.Controls.Add(Me.gb117_1_3)
        Me.GroupBox1.Controls.Add(Me.gb117_2_4)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(598, 3143)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Нормы нормативных правовых актов, по которым будет осуществляться выявление нару" & _
    "шений"
        '
        'grb173_19_1_3
        '
        Me.grb173_19_1_3.Controls.Add(Me.btnHelp_173_19_1_3)
        Me.grb173_19_1_3.Controls.Add(Me.chk173_19_1_3)
        Me.grb173_19_1_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb173_19_1_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb173_19_1_3.Location = New System.Drawing.Point(6, 166)
        Me.grb173_19_1_3.Name = "grb173_19_1_3"
        Me.grb173_19_1_3.Size = New System.Drawing.Size(534, 60)
        Me.grb173_19_1_3.TabIndex = 53
        Me.grb173_19_1_3.TabStop = False
        Me.grb173_19_1_3.Text = "Закон РФ 173-ФЗ  от 10.12.2003 статья 19, часть 1, пункт 3"
        '
        'btnHelp_173_19_1_3
        '
        Me.btnHelp_173_19_1_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_173_19_1_3.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_173_19_1_3.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_173_19_1_3.Name = "btnHelp_173_19_1_3"
        Me.btnHelp_173_19_1_3.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_173_19_1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_173_19_1_3.TabIndex = 17
        Me.btnHelp_173_19_1_3.TabStop = False
        '
        'chk173_19_1_3
        '
        Me.chk173_19_1_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk173_19_1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk173_19_1_3.Location = New System.Drawing.Point(8, 15)
        Me.chk173_19_1_3.Name = "chk173_19_1_3"
        Me.chk173_19_1_3.Size = New System.Drawing.Size(440, 35)
        Me.chk173_19_1_3.TabIndex = 13
        Me.chk173_19_1_3.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_9_1_2
        '
        Me.grb138_9_1_2.Controls.Add(Me.btnHelp_138_9_1_2)
        Me.grb138_9_1_2.Controls.Add(Me.Label20)
        Me.grb138_9_1_2.Controls.Add(Me.chk138_9_1_2)
        Me.grb138_9_1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_9_1_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_9_1_2.Location = New System.Drawing.Point(6, 1767)
        Me.grb138_9_1_2.Name = "grb138_9_1_2"
        Me.grb138_9_1_2.Size = New System.Drawing.Size(534, 64)
        Me.grb138_9_1_2.TabIndex = 52
        Me.grb138_9_1_2.TabStop = False
        Me.grb138_9_1_2.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 9.1.2"
        '
        'btnHelp_138_9_1_2
        '
        Me.btnHelp_138_9_1_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_9_1_2.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_9_1_2.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_138_9_1_2.Name = "btnHelp_138_9_1_2"
        Me.btnHelp_138_9_1_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_9_1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_9_1_2.TabIndex = 17
        Me.btnHelp_138_9_1_2.TabStop = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(24, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(440, 28)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk138_9_1_2
        '
        Me.chk138_9_1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_9_1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_9_1_2.Location = New System.Drawing.Point(8, 13)
        Me.chk138_9_1_2.Name = "chk138_9_1_2"
        Me.chk138_9_1_2.Size = New System.Drawing.Size(496, 20)
        Me.chk138_9_1_2.TabIndex = 13
        Me.chk138_9_1_2.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_2_6
        '
        Me.grb138_2_6.Controls.Add(Me.btnHelp_138_2_6)
        Me.grb138_2_6.Controls.Add(Me.rb138_2_6_OPL)
        Me.grb138_2_6.Controls.Add(Me.rb138_2_6_SPR)
        Me.grb138_2_6.Controls.Add(Me.chk138_2_6)
        Me.grb138_2_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_2_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_2_6.Location = New System.Drawing.Point(6, 409)
        Me.grb138_2_6.Name = "grb138_2_6"
        Me.grb138_2_6.Size = New System.Drawing.Size(534, 81)
        Me.grb138_2_6.TabIndex = 51
        Me.grb138_2_6.TabStop = False
        Me.grb138_2_6.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 2.6"
        '
        'btnHelp_138_2_6
        '
        Me.btnHelp_138_2_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_2_6.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_2_6.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_2_6.Name = "btnHelp_138_2_6"
        Me.btnHelp_138_2_6.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_2_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_2_6.TabIndex = 17
        Me.btnHelp_138_2_6.TabStop = False
        '
        'rb138_2_6_OPL
        '
        Me.rb138_2_6_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_2_6_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_2_6_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_2_6_OPL.Name = "rb138_2_6_OPL"
        Me.rb138_2_6_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_2_6_OPL.TabIndex = 2
        Me.rb138_2_6_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_2_6_SPR
        '
        Me.rb138_2_6_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_2_6_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_2_6_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_2_6_SPR.Name = "rb138_2_6_SPR"
        Me.rb138_2_6_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_2_6_SPR.TabIndex = 1
        Me.rb138_2_6_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_2_6
        '
        Me.chk138_2_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_2_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_2_6.Location = New System.Drawing.Point(8, 14)
        Me.chk138_2_6.Name = "chk138_2_6"
        Me.chk138_2_6.Size = New System.Drawing.Size(522, 25)
        Me.chk138_2_6.TabIndex = 0
        Me.chk138_2_6.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_3_11
        '
        Me.grb138_3_11.Controls.Add(Me.btnHelp_138_3_11)
        Me.grb138_3_11.Controls.Add(Me.rb138_3_11_OPL)
        Me.grb138_3_11.Controls.Add(Me.rb138_3_11_SPR)
        Me.grb138_3_11.Controls.Add(Me.chk138_3_11)
        Me.grb138_3_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_3_11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_3_11.Location = New System.Drawing.Point(6, 766)
        Me.grb138_3_11.Name = "grb138_3_11"
        Me.grb138_3_11.Size = New System.Drawing.Size(534, 81)
        Me.grb138_3_11.TabIndex = 50
        Me.grb138_3_11.TabStop = False
        Me.grb138_3_11.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 3.11"
        '
        'btnHelp_138_3_11
        '
        Me.btnHelp_138_3_11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_3_11.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_3_11.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_3_11.Name = "btnHelp_138_3_11"
        Me.btnHelp_138_3_11.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_3_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_3_11.TabIndex = 17
        Me.btnHelp_138_3_11.TabStop = False
        '
        'rb138_3_11_OPL
        '
        Me.rb138_3_11_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_3_11_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_3_11_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_3_11_OPL.Name = "rb138_3_11_OPL"
        Me.rb138_3_11_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_3_11_OPL.TabIndex = 2
        Me.rb138_3_11_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_3_11_SPR
        '
        Me.rb138_3_11_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_3_11_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_3_11_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_3_11_SPR.Name = "rb138_3_11_SPR"
        Me.rb138_3_11_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_3_11_SPR.TabIndex = 1
        Me.rb138_3_11_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_3_11
        '
        Me.chk138_3_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_3_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_3_11.Location = New System.Drawing.Point(8, 14)
        Me.chk138_3_11.Name = "chk138_3_11"
        Me.chk138_3_11.Size = New System.Drawing.Size(514, 25)
        Me.chk138_3_11.TabIndex = 0
        Me.chk138_3_11.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_2_5
        '
        Me.grb138_2_5.Controls.Add(Me.btnHelp_138_2_5)
        Me.grb138_2_5.Controls.Add(Me.rb138_2_5_OPL)
        Me.grb138_2_5.Controls.Add(Me.rb138_2_5_SPR)
        Me.grb138_2_5.Controls.Add(Me.chk138_2_5)
        Me.grb138_2_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_2_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_2_5.Location = New System.Drawing.Point(6, 320)
        Me.grb138_2_5.Name = "grb138_2_5"
        Me.grb138_2_5.Size = New System.Drawing.Size(534, 81)
        Me.grb138_2_5.TabIndex = 49
        Me.grb138_2_5.TabStop = False
        Me.grb138_2_5.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 2.5"
        '
        'btnHelp_138_2_5
        '
        Me.btnHelp_138_2_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_2_5.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_2_5.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_2_5.Name = "btnHelp_138_2_5"
        Me.btnHelp_138_2_5.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_2_5.TabIndex = 17
        Me.btnHelp_138_2_5.TabStop = False
        '
        'rb138_2_5_OPL
        '
        Me.rb138_2_5_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_2_5_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_2_5_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_2_5_OPL.Name = "rb138_2_5_OPL"
        Me.rb138_2_5_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_2_5_OPL.TabIndex = 2
        Me.rb138_2_5_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_2_5_SPR
        '
        Me.rb138_2_5_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_2_5_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_2_5_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_2_5_SPR.Name = "rb138_2_5_SPR"
        Me.rb138_2_5_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_2_5_SPR.TabIndex = 1
        Me.rb138_2_5_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_2_5
        '
        Me.chk138_2_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_2_5.Location = New System.Drawing.Point(8, 14)
        Me.chk138_2_5.Name = "chk138_2_5"
        Me.chk138_2_5.Size = New System.Drawing.Size(522, 25)
        Me.chk138_2_5.TabIndex = 0
        Me.chk138_2_5.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_3_10
        '
        Me.grb138_3_10.Controls.Add(Me.btnHelp_138_3_10)
        Me.grb138_3_10.Controls.Add(Me.rb138_3_10_OPL)
        Me.grb138_3_10.Controls.Add(Me.rb138_3_10_SPR)
        Me.grb138_3_10.Controls.Add(Me.chk138_3_10)
        Me.grb138_3_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_3_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_3_10.Location = New System.Drawing.Point(6, 679)
        Me.grb138_3_10.Name = "grb138_3_10"
        Me.grb138_3_10.Size = New System.Drawing.Size(534, 81)
        Me.grb138_3_10.TabIndex = 48
        Me.grb138_3_10.TabStop = False
        Me.grb138_3_10.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 3.10"
        '
        'btnHelp_138_3_10
        '
        Me.btnHelp_138_3_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_3_10.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_3_10.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_3_10.Name = "btnHelp_138_3_10"
        Me.btnHelp_138_3_10.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_3_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_3_10.TabIndex = 17
        Me.btnHelp_138_3_10.TabStop = False
        '
        'rb138_3_10_OPL
        '
        Me.rb138_3_10_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_3_10_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_3_10_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_3_10_OPL.Name = "rb138_3_10_OPL"
        Me.rb138_3_10_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_3_10_OPL.TabIndex = 2
        Me.rb138_3_10_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_3_10_SPR
        '
        Me.rb138_3_10_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_3_10_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_3_10_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_3_10_SPR.Name = "rb138_3_10_SPR"
        Me.rb138_3_10_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_3_10_SPR.TabIndex = 1
        Me.rb138_3_10_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_3_10
        '
        Me.chk138_3_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_3_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_3_10.Location = New System.Drawing.Point(8, 14)
        Me.chk138_3_10.Name = "chk138_3_10"
        Me.chk138_3_10.Size = New System.Drawing.Size(514, 25)
        Me.chk138_3_10.TabIndex = 0
        Me.chk138_3_10.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_3_8
        '
        Me.grb138_3_8.Controls.Add(Me.btnHelp_138_3_8)
        Me.grb138_3_8.Controls.Add(Me.rb138_3_8_OPL)
        Me.grb138_3_8.Controls.Add(Me.rb138_3_8_SPR)
        Me.grb138_3_8.Controls.Add(Me.chk138_3_8)
        Me.grb138_3_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_3_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_3_8.Location = New System.Drawing.Point(6, 588)
        Me.grb138_3_8.Name = "grb138_3_8"
        Me.grb138_3_8.Size = New System.Drawing.Size(534, 81)
        Me.grb138_3_8.TabIndex = 24
        Me.grb138_3_8.TabStop = False
        Me.grb138_3_8.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 3.8"
        '
        'btnHelp_138_3_8
        '
        Me.btnHelp_138_3_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_3_8.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_3_8.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_3_8.Name = "btnHelp_138_3_8"
        Me.btnHelp_138_3_8.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_3_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_3_8.TabIndex = 17
        Me.btnHelp_138_3_8.TabStop = False
        '
        'rb138_3_8_OPL
        '
        Me.rb138_3_8_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_3_8_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_3_8_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_3_8_OPL.Name = "rb138_3_8_OPL"
        Me.rb138_3_8_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_3_8_OPL.TabIndex = 2
        Me.rb138_3_8_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_3_8_SPR
        '
        Me.rb138_3_8_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_3_8_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_3_8_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_3_8_SPR.Name = "rb138_3_8_SPR"
        Me.rb138_3_8_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_3_8_SPR.TabIndex = 1
        Me.rb138_3_8_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_3_8
        '
        Me.chk138_3_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_3_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_3_8.Location = New System.Drawing.Point(8, 14)
        Me.chk138_3_8.Name = "chk138_3_8"
        Me.chk138_3_8.Size = New System.Drawing.Size(514, 25)
        Me.chk138_3_8.TabIndex = 0
        Me.chk138_3_8.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_6_12_4
        '
        Me.grb138_6_12_4.Controls.Add(Me.btnHelp_138_6_12_4)
        Me.grb138_6_12_4.Controls.Add(Me.Label19)
        Me.grb138_6_12_4.Controls.Add(Me.chk138_6_12_4)
        Me.grb138_6_12_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_6_12_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_6_12_4.Location = New System.Drawing.Point(6, 1547)
        Me.grb138_6_12_4.Name = "grb138_6_12_4"
        Me.grb138_6_12_4.Size = New System.Drawing.Size(534, 64)
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
        Call InitializeComponentPart5()

    End Sub
End Class

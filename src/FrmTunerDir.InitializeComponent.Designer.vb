Partial Class FrmTunerDir
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabTuner = New System.Windows.Forms.TabControl
        Me.tab4512U = New System.Windows.Forms.TabPage
        Me.tab4498U = New System.Windows.Forms.TabPage
        Me.tab172U = New System.Windows.Forms.TabPage
        Me.tab788P = New System.Windows.Forms.TabPage
        Me.tabDirCB = New System.Windows.Forms.TabPage
        Me.tabDirFTC_FNS = New System.Windows.Forms.TabPage
        Me.tabDirCLIENT = New System.Windows.Forms.TabPage
        Me.TabDirOther = New System.Windows.Forms.TabPage
        Me.Label22 = New System.Windows.Forms.Label
        Me.tbPathToECC4512U = New System.Windows.Forms.TextBox
        Me.btnFindPathToEСC4512U = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.tbPathToECC4512U_KA_Secret = New System.Windows.Forms.TextBox
        Me.btnFindPathToECC4512U_KA_Secret = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.tbPathToECK4512U_KA_Secret = New System.Windows.Forms.TextBox
        Me.btnFindPathToECK4512U_KA_Secret = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.tbPathToECK4512U = New System.Windows.Forms.TextBox
        Me.btnFindPathToECK4512U = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbPathToESK4512U_ARJ = New System.Windows.Forms.TextBox
        Me.btnFindPathToESK4512U_ARJ = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.tbPathToESK4512U_KA_Secret = New System.Windows.Forms.TextBox
        Me.btnFindPathToESK4512U_KA_Secret = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.tbPathToESK4512U = New System.Windows.Forms.TextBox
        Me.btnFindPathToESK4512U = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.tbPathToESK4512U_KVIT = New System.Windows.Forms.TextBox
        Me.btnFindPathToESK4512U_KVIT = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.tbPathToECC4512U_KVIT = New System.Windows.Forms.TextBox
        Me.btnFindPathToECC4512U_KVIT = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.tbPathToECC4512U_ARJ = New System.Windows.Forms.TextBox
        Me.btnFindPathToECC4512U_ARJ = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.tbPathToECK4512U_KVIT = New System.Windows.Forms.TextBox
        Me.btnFindPathToECK4512U_KVIT = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.tbPathToECK4512U_ARJ = New System.Windows.Forms.TextBox
        Me.btnFindPathToECK4512U_ARJ = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.tbPathToECK4512U_UVED = New System.Windows.Forms.TextBox
        Me.btnFindPathToECK4512U_UVED = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.tbPathToESK4512U_UVED = New System.Windows.Forms.TextBox
        Me.btnFindPathToESK4512U_UVED = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.tbPathToECC4512U_UVED = New System.Windows.Forms.TextBox
        Me.btnFindPathToECC4512U_UVED = New System.Windows.Forms.Button
        Me.Label37 = New System.Windows.Forms.Label
        Me.tbPathToESC4512U_UVED = New System.Windows.Forms.TextBox
        Me.btnFindPathToESC4512U_UVED = New System.Windows.Forms.Button
        Me.Label38 = New System.Windows.Forms.Label
        Me.tbPathToESC4512U = New System.Windows.Forms.TextBox
        Me.btnFindPathToESC4512U = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbPathToESC4512U_KVIT = New System.Windows.Forms.TextBox
        Me.btnFindPathToESC4512U_KVIT = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbPathToESC4512U_KA_Secret = New System.Windows.Forms.TextBox
        Me.btnFindPathToESC4512U_KA_Secret = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbPathToESC4512U_ARJ = New System.Windows.Forms.TextBox
        Me.btnFindPathToESC4512U_ARJ = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbPathToARJ4498U_VBK = New System.Windows.Forms.TextBox
        Me.btnFindPathToARJ4498U_VBK = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbPathToVBK4498U = New System.Windows.Forms.TextBox
        Me.btnFindPathToVBK4498U = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbPathToES4498U = New System.Windows.Forms.TextBox
        Me.btnFindPathToES4498U = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbgPathToVBK4498U = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tbPathTo_ARJ_308P = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.tbPathToESPD4498U = New System.Windows.Forms.TextBox
        Me.tbFindPathToESPD4498U = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.tbPathToARJ4498U_ESPD = New System.Windows.Forms.TextBox
        Me.btnFindPathToARJ4498U_ESPD = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbPathToARJ4498U_ES = New System.Windows.Forms.TextBox
        Me.btnFindPathToARJ4498U_ES = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.tbPathToARJ_ESPD4498U_IZV = New System.Windows.Forms.TextBox
        Me.tbFindPathToARJ_ESPD4498U_IZV = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.tbPathToARJ_VBK4498U_IZV = New System.Windows.Forms.TextBox
        Me.tbFindPathToARJ_VBK4498U_IZV = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.tbPathToARJ_ES4498U_IZV = New System.Windows.Forms.TextBox
        Me.tbFindPathToARJ_ES4498U_IZV = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbPathToES4498U_IZV = New System.Windows.Forms.TextBox
        Me.tbFindPathToES4498U_IZV = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.tbPathToES172U_UVED = New System.Windows.Forms.TextBox
        Me.btnFindPathToES172U_UVED = New System.Windows.Forms.Button
        Me.Label36 = New System.Windows.Forms.Label
        Me.tbPathToES172U_ARJ = New System.Windows.Forms.TextBox
        Me.btnFindPathToES172U_ARJ = New System.Windows.Forms.Button
        Me.Label41 = New System.Windows.Forms.Label
        Me.tbPathToES172U_KA_Secret = New System.Windows.Forms.TextBox
        Me.btnFindPathToES172U_KA_Secret = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.tbPathToES172U = New System.Windows.Forms.TextBox
        Me.btnFindPathToES172U = New System.Windows.Forms.Button
        Me.Label47 = New System.Windows.Forms.Label
        Me.tbPathToES172U_KVIT = New System.Windows.Forms.TextBox
        Me.btnFindPathToES172U_KVIT = New System.Windows.Forms.Button
        Me.Label46 = New System.Windows.Forms.Label
        Me.tbPathToES788P_UVED = New System.Windows.Forms.TextBox
        Me.btnFindPathToES788P_UVED = New System.Windows.Forms.Button
        Me.Label43 = New System.Windows.Forms.Label
        Me.tbPathToES788P_ARJ = New System.Windows.Forms.TextBox
        Me.btnFindPathToES788P_ARJ = New System.Windows.Forms.Button
        Me.Label42 = New System.Windows.Forms.Label
        Me.tbPathToES788P_KA_Secret = New System.Windows.Forms.TextBox
        Me.btnFindPathToES788P_KA_Secret = New System.Windows.Forms.Button
        Me.Label49 = New System.Windows.Forms.Label
        Me.tbPathToES788P = New System.Windows.Forms.TextBox
        Me.btnFindPathToES788P = New System.Windows.Forms.Button
        Me.Label50 = New System.Windows.Forms.Label
        Me.tbPathToES788P_KVIT = New System.Windows.Forms.TextBox
        Me.btnFindPathToES788P_KVIT = New System.Windows.Forms.Button
        Me.Label51 = New System.Windows.Forms.Label
        Me.tbPathToZAPROS788P_UVED = New System.Windows.Forms.TextBox
        Me.btnFindPathToZAPROS788P_UVED = New System.Windows.Forms.Button
        Me.Label39 = New System.Windows.Forms.Label
        Me.tbPathToZAPROS788P_ARJ = New System.Windows.Forms.TextBox
        Me.btnFindPathToZAPROS788P_ARJ = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.tbPathToZAPROS788P_KA_Secret = New System.Windows.Forms.TextBox
        Me.btnFindPathToZAPROS788P_KA_Secret = New System.Windows.Forms.Button
        Me.Label60 = New System.Windows.Forms.Label
        Me.tbPathToZAPROS788P = New System.Windows.Forms.TextBox
        Me.btnFindPathToZAPROS788P = New System.Windows.Forms.Button
        Me.Label61 = New System.Windows.Forms.Label
        Me.tbPathToZAPROS788P_DT = New System.Windows.Forms.TextBox
        Me.btnFindPathToZAPROS788P_DT = New System.Windows.Forms.Button
        Me.Label62 = New System.Windows.Forms.Label
        Me.tbPathF665 = New System.Windows.Forms.TextBox
        Me.btnFindPathF665 = New System.Windows.Forms.Button
        Me.Label63 = New System.Windows.Forms.Label
        Me.tbPathCentralBank = New System.Windows.Forms.TextBox
        Me.btnFindPathCentralBank = New System.Windows.Forms.Button
        Me.Label48 = New System.Windows.Forms.Label
        Me.tbPathF664 = New System.Windows.Forms.TextBox
        Me.btnFindPathF664 = New System.Windows.Forms.Button
        Me.Label65 = New System.Windows.Forms.Label
        Me.tbPathF402 = New System.Windows.Forms.TextBox
        Me.btnFindPathF402 = New System.Windows.Forms.Button
        Me.Label67 = New System.Windows.Forms.Label
        Me.tbPathToVBKRequest = New System.Windows.Forms.TextBox
        Me.btnPathToVBKRequest = New System.Windows.Forms.Button
        Me.Label69 = New System.Windows.Forms.Label
        Me.tbPathToVBKRequest_ARJ = New System.Windows.Forms.TextBox
        Me.btnPathToVBKRequest_ARJ = New System.Windows.Forms.Button
        Me.Label70 = New System.Windows.Forms.Label
        Me.tbPathToVBKRequest_KA = New System.Windows.Forms.TextBox
        Me.btnPathToVBKRequest_KA = New System.Windows.Forms.Button
        Me.Label72 = New System.Windows.Forms.Label
        Me.tbPathToFTS_1459PP_KVIT = New System.Windows.Forms.TextBox
        Me.btnFindPathToFTS_1459PP_KVIT = New System.Windows.Forms.Button
        Me.Label77 = New System.Windows.Forms.Label
        Me.tbPathFromFTS_1459PP_EM = New System.Windows.Forms.TextBox
        Me.btnFindPathFromFTS_1459PP_EM = New System.Windows.Forms.Button
        Me.Label78 = New System.Windows.Forms.Label
        Me.tbPathFromFTS_1459PP_UVED = New System.Windows.Forms.TextBox
        Me.btnFindPathFromFTS_1459PP_UVED = New System.Windows.Forms.Button
        Me.Label79 = New System.Windows.Forms.Label
        Me.tbPathToFTS_1459PP_ARJ_KVIT = New System.Windows.Forms.TextBox
        Me.btnFindPathToFTS_1459PP_ARJ_KVIT = New System.Windows.Forms.Button
        Me.Label80 = New System.Windows.Forms.Label
        Me.tbPathToFTS_1459PP_KVIT_Secret = New System.Windows.Forms.TextBox
        Me.btnFindPathToFTS_1459PP_KVIT_Secret = New System.Windows.Forms.Button
        Me.Label44 = New System.Windows.Forms.Label
        Me.tbPathFromFTS_1459PP_ARJ_EM = New System.Windows.Forms.TextBox
        Me.btnFindPathFromFTS_1459PP_ARJ_EM = New System.Windows.Forms.Button
        Me.Label52 = New System.Windows.Forms.Label
        Me.tbPathToFNS211PR_ARJ = New System.Windows.Forms.TextBox
        Me.btnFindPathToFNS211PR_ARJ = New System.Windows.Forms.Button
        Me.Label53 = New System.Windows.Forms.Label
        Me.tbPathToFNS211PR_KA_Secret = New System.Windows.Forms.TextBox
        Me.btnFindPathToFNS211PR_KA_Secret = New System.Windows.Forms.Button
        Me.Label58 = New System.Windows.Forms.Label
        Me.tbPathToFNS211PR = New System.Windows.Forms.TextBox
        Me.btnFindPathToFNS211PR = New System.Windows.Forms.Button
        Me.Label59 = New System.Windows.Forms.Label
        Me.tbPathFromFNS211PR = New System.Windows.Forms.TextBox
        Me.btnFindPathFromFNS211PR = New System.Windows.Forms.Button
        Me.Label71 = New System.Windows.Forms.Label
        Me.tbPathFromFTS_347PP_ARJ_EM = New System.Windows.Forms.TextBox
        Me.btnFindPathFromFTS_347PP_ARJ_EM = New System.Windows.Forms.Button
        Me.Label54 = New System.Windows.Forms.Label
        Me.tbPathToFTS_347PP_KVIT_Secret = New System.Windows.Forms.TextBox
        Me.btnFindPathToFTS_347PP_KVIT_Secret = New System.Windows.Forms.Button
        Me.Label55 = New System.Windows.Forms.Label
        Me.tbPathFromFTS_347PP_UVED = New System.Windows.Forms.TextBox
        Me.btnFindPathFromFTS_347PP_UVED = New System.Windows.Forms.Button
        Me.Label56 = New System.Windows.Forms.Label
        Me.tbPathToFTS_347PP_ARJ_KVIT = New System.Windows.Forms.TextBox
        Me.btnFindPathToFTS_347PP_ARJ_KVIT = New System.Windows.Forms.Button
        Me.Label57 = New System.Windows.Forms.Label
        Me.tbPathToFTS_347PP_KVIT = New System.Windows.Forms.TextBox
        Me.btnFindPathToFTS_347PP_KVIT = New System.Windows.Forms.Button
        Me.Label64 = New System.Windows.Forms.Label
        Me.tbPathFromFTS_347PP_EM = New System.Windows.Forms.TextBox
        Me.btnFindPathFromFTS_347PP_EM = New System.Windows.Forms.Button
        Me.Label66 = New System.Windows.Forms.Label
        Me.tbPathToSELNEZO = New System.Windows.Forms.TextBox
        Me.btnFindPathToSELNEZO = New System.Windows.Forms.Button
        Me.Label68 = New System.Windows.Forms.Label
        Me.tbPathFromSELNEZO = New System.Windows.Forms.TextBox
        Me.btnFindPathFromSELNEZO = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbPathTemplate = New System.Windows.Forms.TextBox
        Me.btnFindPathTemplate = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.tbPathLetters = New System.Windows.Forms.TextBox
        Me.btnFindPathLetters = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbPathProtokol = New System.Windows.Forms.TextBox
        Me.btnFindPathProtokol = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbPathTemp = New System.Windows.Forms.TextBox
        Me.btnFindPathTemp = New System.Windows.Forms.Button
        Me.tbPathQuery = New System.Windows.Forms.TextBox
        Me.btnFindPathQuery = New System.Windows.Forms.Button
        Me.btnSavePathDir = New System.Windows.Forms.Button
        Me.btnSavePathDirAllBanks = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.tabTuner.SuspendLayout()
        Me.tab4512U.SuspendLayout()
        Me.tab4498U.SuspendLayout()
        Me.tab172U.SuspendLayout()
        Me.tab788P.SuspendLayout()
        Me.tabDirCB.SuspendLayout()
        Me.tabDirFTC_FNS.SuspendLayout()
        Me.tabDirCLIENT.SuspendLayout()
        Me.TabDirOther.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabTuner
        '
        Me.tabTuner.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabTuner.Controls.Add(Me.tab4512U)
        Me.tabTuner.Controls.Add(Me.tab4498U)
        Me.tabTuner.Controls.Add(Me.tab172U)
        Me.tabTuner.Controls.Add(Me.tab788P)
        Me.tabTuner.Controls.Add(Me.tabDirCB)
        Me.tabTuner.Controls.Add(Me.tabDirFTC_FNS)
        Me.tabTuner.Controls.Add(Me.tabDirCLIENT)
        Me.tabTuner.Controls.Add(Me.TabDirOther)
        Me.tabTuner.Location = New System.Drawing.Point(8, 8)
        Me.tabTuner.Name = "tabTuner"
        Me.tabTuner.SelectedIndex = 0
        Me.tabTuner.Size = New System.Drawing.Size(776, 560)
        Me.tabTuner.TabIndex = 0
        '
        'tab4512U
        '
        Me.tab4512U.AutoScroll = True
        Me.tab4512U.Controls.Add(Me.Label22)
        Me.tab4512U.Controls.Add(Me.tbPathToECC4512U)
        Me.tab4512U.Controls.Add(Me.btnFindPathToEСC4512U)
        Me.tab4512U.Controls.Add(Me.Label18)
        Me.tab4512U.Controls.Add(Me.tbPathToECC4512U_KA_Secret)
        Me.tab4512U.Controls.Add(Me.btnFindPathToECC4512U_KA_Secret)
        Me.tab4512U.Controls.Add(Me.Label21)
        Me.tab4512U.Controls.Add(Me.tbPathToECK4512U_KA_Secret)
        Me.tab4512U.Controls.Add(Me.btnFindPathToECK4512U_KA_Secret)
        Me.tab4512U.Controls.Add(Me.Label24)
        Me.tab4512U.Controls.Add(Me.tbPathToECK4512U)
        Me.tab4512U.Controls.Add(Me.btnFindPathToECK4512U)
        Me.tab4512U.Controls.Add(Me.Label4)
        Me.tab4512U.Controls.Add(Me.tbPathToESK4512U_ARJ)
        Me.tab4512U.Controls.Add(Me.btnFindPathToESK4512U_ARJ)
        Me.tab4512U.Controls.Add(Me.Label14)
        Me.tab4512U.Controls.Add(Me.tbPathToESK4512U_KA_Secret)
        Me.tab4512U.Controls.Add(Me.btnFindPathToESK4512U_KA_Secret)
        Me.tab4512U.Controls.Add(Me.Label25)
        Me.tab4512U.Controls.Add(Me.tbPathToESK4512U)
        Me.tab4512U.Controls.Add(Me.btnFindPathToESK4512U)
        Me.tab4512U.Controls.Add(Me.Label23)
        Me.tab4512U.Controls.Add(Me.tbPathToESK4512U_KVIT)
        Me.tab4512U.Controls.Add(Me.btnFindPathToESK4512U_KVIT)
        Me.tab4512U.Controls.Add(Me.Label26)
        Me.tab4512U.Controls.Add(Me.tbPathToECC4512U_KVIT)
        Me.tab4512U.Controls.Add(Me.btnFindPathToECC4512U_KVIT)
        Me.tab4512U.Controls.Add(Me.Label27)
        Me.tab4512U.Controls.Add(Me.tbPathToECC4512U_ARJ)
        Me.tab4512U.Controls.Add(Me.btnFindPathToECC4512U_ARJ)
        Me.tab4512U.Controls.Add(Me.Label28)
        Me.tab4512U.Controls.Add(Me.tbPathToECK4512U_KVIT)
        Me.tab4512U.Controls.Add(Me.btnFindPathToECK4512U_KVIT)
        Me.tab4512U.Controls.Add(Me.Label29)
        Me.tab4512U.Controls.Add(Me.tbPathToECK4512U_ARJ)
        Me.tab4512U.Controls.Add(Me.btnFindPathToECK4512U_ARJ)
        Me.tab4512U.Controls.Add(Me.Label30)
        Me.tab4512U.Controls.Add(Me.tbPathToECK4512U_UVED)
        Me.tab4512U.Controls.Add(Me.btnFindPathToECK4512U_UVED)
        Me.tab4512U.Controls.Add(Me.Label33)
        Me.tab4512U.Controls.Add(Me.tbPathToESK4512U_UVED)
        Me.tab4512U.Controls.Add(Me.btnFindPathToESK4512U_UVED)
        Me.tab4512U.Controls.Add(Me.Label34)
        Me.tab4512U.Controls.Add(Me.tbPathToECC4512U_UVED)
        Me.tab4512U.Controls.Add(Me.btnFindPathToECC4512U_UVED)
        Me.tab4512U.Controls.Add(Me.Label37)
        Me.tab4512U.Controls.Add(Me.tbPathToESC4512U_UVED)
        Me.tab4512U.Controls.Add(Me.btnFindPathToESC4512U_UVED)
        Me.tab4512U.Controls.Add(Me.Label38)
        Me.tab4512U.Controls.Add(Me.tbPathToESC4512U)
        Me.tab4512U.Controls.Add(Me.btnFindPathToESC4512U)
        Me.tab4512U.Controls.Add(Me.Label3)
        Me.tab4512U.Controls.Add(Me.tbPathToESC4512U_KVIT)
        Me.tab4512U.Controls.Add(Me.btnFindPathToESC4512U_KVIT)
        Me.tab4512U.Controls.Add(Me.Label5)
        Me.tab4512U.Controls.Add(Me.tbPathToESC4512U_KA_Secret)
        Me.tab4512U.Controls.Add(Me.btnFindPathToESC4512U_KA_Secret)
        Me.tab4512U.Controls.Add(Me.Label6)
        Me.tab4512U.Controls.Add(Me.tbPathToESC4512U_ARJ)
        Me.tab4512U.Controls.Add(Me.btnFindPathToESC4512U_ARJ)
        Me.tab4512U.Location = New System.Drawing.Point(4, 22)
        Me.tab4512U.Name = "tab4512U"
        Me.tab4512U.Size = New System.Drawing.Size(768, 534)
        Me.tab4512U.TabIndex = 0
        Me.tab4512U.Text = "4512-У"
        Me.Label22.Location = New System.Drawing.Point(8, 13)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(300, 16)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "ECC4512U"
        Me.tbPathToECC4512U.Location = New System.Drawing.Point(312, 10)
        Me.tbPathToECC4512U.Name = "tbPathToECC4512U"
        Me.tbPathToECC4512U.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToECC4512U.TabIndex = 1
        Me.btnFindPathToEСC4512U.Location = New System.Drawing.Point(726, 9)
        Me.btnFindPathToEСC4512U.Name = "btnFindPathToEСC4512U"
        Me.btnFindPathToEСC4512U.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToEСC4512U.TabIndex = 2
        Me.btnFindPathToEСC4512U.Text = "..."
        Me.Label18.Location = New System.Drawing.Point(8, 39)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(300, 16)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "ECC4512U: файлы для шифрования"
        Me.tbPathToECC4512U_KA_Secret.Location = New System.Drawing.Point(312, 36)
        Me.tbPathToECC4512U_KA_Secret.Name = "tbPathToECC4512U_KA_Secret"
        Me.tbPathToECC4512U_KA_Secret.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToECC4512U_KA_Secret.TabIndex = 4
        Me.btnFindPathToECC4512U_KA_Secret.Location = New System.Drawing.Point(726, 35)
        Me.btnFindPathToECC4512U_KA_Secret.Name = "btnFindPathToECC4512U_KA_Secret"
        Me.btnFindPathToECC4512U_KA_Secret.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToECC4512U_KA_Secret.TabIndex = 5
        Me.btnFindPathToECC4512U_KA_Secret.Text = "..."
        Me.Label21.Location = New System.Drawing.Point(8, 65)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(300, 16)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "ECK4512U: файлы для шифрования"
        Me.tbPathToECK4512U_KA_Secret.Location = New System.Drawing.Point(312, 62)
        Me.tbPathToECK4512U_KA_Secret.Name = "tbPathToECK4512U_KA_Secret"
        Me.tbPathToECK4512U_KA_Secret.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToECK4512U_KA_Secret.TabIndex = 7
        Me.btnFindPathToECK4512U_KA_Secret.Location = New System.Drawing.Point(726, 61)
        Me.btnFindPathToECK4512U_KA_Secret.Name = "btnFindPathToECK4512U_KA_Secret"
        Me.btnFindPathToECK4512U_KA_Secret.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToECK4512U_KA_Secret.TabIndex = 8
        Me.btnFindPathToECK4512U_KA_Secret.Text = "..."
        Me.Label24.Location = New System.Drawing.Point(8, 91)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(300, 16)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "ECK4512U"
        Me.tbPathToECK4512U.Location = New System.Drawing.Point(312, 88)
        Me.tbPathToECK4512U.Name = "tbPathToECK4512U"
        Me.tbPathToECK4512U.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToECK4512U.TabIndex = 10
        Me.btnFindPathToECK4512U.Location = New System.Drawing.Point(726, 87)
        Me.btnFindPathToECK4512U.Name = "btnFindPathToECK4512U"
        Me.btnFindPathToECK4512U.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToECK4512U.TabIndex = 11
        Me.btnFindPathToECK4512U.Text = "..."
        Me.Label4.Location = New System.Drawing.Point(8, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(300, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "ESK4512U: архивные файлы"
        Me.tbPathToESK4512U_ARJ.Location = New System.Drawing.Point(312, 114)
        Me.tbPathToESK4512U_ARJ.Name = "tbPathToESK4512U_ARJ"
        Me.tbPathToESK4512U_ARJ.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToESK4512U_ARJ.TabIndex = 13
        Me.btnFindPathToESK4512U_ARJ.Location = New System.Drawing.Point(726, 113)
        Me.btnFindPathToESK4512U_ARJ.Name = "btnFindPathToESK4512U_ARJ"
        Me.btnFindPathToESK4512U_ARJ.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToESK4512U_ARJ.TabIndex = 14
        Me.btnFindPathToESK4512U_ARJ.Text = "..."
        Me.Label14.Location = New System.Drawing.Point(8, 143)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(300, 16)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "ESK4512U: файлы для шифрования"
        Me.tbPathToESK4512U_KA_Secret.Location = New System.Drawing.Point(312, 140)
        Me.tbPathToESK4512U_KA_Secret.Name = "tbPathToESK4512U_KA_Secret"
        Me.tbPathToESK4512U_KA_Secret.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToESK4512U_KA_Secret.TabIndex = 16
        Me.btnFindPathToESK4512U_KA_Secret.Location = New System.Drawing.Point(726, 139)
        Me.btnFindPathToESK4512U_KA_Secret.Name = "btnFindPathToESK4512U_KA_Secret"
        Me.btnFindPathToESK4512U_KA_Secret.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToESK4512U_KA_Secret.TabIndex = 17
        Me.btnFindPathToESK4512U_KA_Secret.Text = "..."
        Me.Label25.Location = New System.Drawing.Point(8, 169)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(300, 16)
        Me.Label25.TabIndex = 18
        Me.Label25.Text = "ESK4512U"
        Me.tbPathToESK4512U.Location = New System.Drawing.Point(312, 166)
        Me.tbPathToESK4512U.Name = "tbPathToESK4512U"
        Me.tbPathToESK4512U.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToESK4512U.TabIndex = 19
        Me.btnFindPathToESK4512U.Location = New System.Drawing.Point(726, 165)
        Me.btnFindPathToESK4512U.Name = "btnFindPathToESK4512U"
        Me.btnFindPathToESK4512U.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToESK4512U.TabIndex = 20
        Me.btnFindPathToESK4512U.Text = "..."
        Me.Label23.Location = New System.Drawing.Point(8, 195)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(300, 16)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "ESK4512U: квитанции"
        Me.tbPathToESK4512U_KVIT.Location = New System.Drawing.Point(312, 192)
        Me.tbPathToESK4512U_KVIT.Name = "tbPathToESK4512U_KVIT"
        Me.tbPathToESK4512U_KVIT.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToESK4512U_KVIT.TabIndex = 22
        Me.btnFindPathToESK4512U_KVIT.Location = New System.Drawing.Point(726, 191)
        Me.btnFindPathToESK4512U_KVIT.Name = "btnFindPathToESK4512U_KVIT"
        Me.btnFindPathToESK4512U_KVIT.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToESK4512U_KVIT.TabIndex = 23
        Me.btnFindPathToESK4512U_KVIT.Text = "..."
        Me.Label26.Location = New System.Drawing.Point(8, 221)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(300, 16)
        Me.Label26.TabIndex = 24
        Me.Label26.Text = "ECC4512U: квитанции"
        Me.tbPathToECC4512U_KVIT.Location = New System.Drawing.Point(312, 218)
        Me.tbPathToECC4512U_KVIT.Name = "tbPathToECC4512U_KVIT"
        Me.tbPathToECC4512U_KVIT.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToECC4512U_KVIT.TabIndex = 25
        Me.btnFindPathToECC4512U_KVIT.Location = New System.Drawing.Point(726, 217)
        Me.btnFindPathToECC4512U_KVIT.Name = "btnFindPathToECC4512U_KVIT"
        Me.btnFindPathToECC4512U_KVIT.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToECC4512U_KVIT.TabIndex = 26
        Me.btnFindPathToECC4512U_KVIT.Text = "..."
        Me.Label27.Location = New System.Drawing.Point(8, 247)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(300, 16)
        Me.Label27.TabIndex = 27
        Me.Label27.Text = "ECC4512U: архивные файлы"
        Me.tbPathToECC4512U_ARJ.Location = New System.Drawing.Point(312, 244)
        Me.tbPathToECC4512U_ARJ.Name = "tbPathToECC4512U_ARJ"
        Me.tbPathToECC4512U_ARJ.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToECC4512U_ARJ.TabIndex = 28
        Me.btnFindPathToECC4512U_ARJ.Location = New System.Drawing.Point(726, 243)
        Me.btnFindPathToECC4512U_ARJ.Name = "btnFindPathToECC4512U_ARJ"
        Me.btnFindPathToECC4512U_ARJ.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToECC4512U_ARJ.TabIndex = 29
        Me.btnFindPathToECC4512U_ARJ.Text = "..."
        Me.Label28.Location = New System.Drawing.Point(8, 273)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(300, 16)
        Me.Label28.TabIndex = 30
        Me.Label28.Text = "ECK4512U: квитанции"
        Me.tbPathToECK4512U_KVIT.Location = New System.Drawing.Point(312, 270)
        Me.tbPathToECK4512U_KVIT.Name = "tbPathToECK4512U_KVIT"
        Me.tbPathToECK4512U_KVIT.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToECK4512U_KVIT.TabIndex = 31
        Me.btnFindPathToECK4512U_KVIT.Location = New System.Drawing.Point(726, 269)
        Me.btnFindPathToECK4512U_KVIT.Name = "btnFindPathToECK4512U_KVIT"
        Me.btnFindPathToECK4512U_KVIT.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToECK4512U_KVIT.TabIndex = 32
        Me.btnFindPathToECK4512U_KVIT.Text = "..."
        Me.Label29.Location = New System.Drawing.Point(8, 299)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(300, 16)
        Me.Label29.TabIndex = 33
        Me.Label29.Text = "ECK4512U: архивные файлы"
        Me.tbPathToECK4512U_ARJ.Location = New System.Drawing.Point(312, 296)
        Me.tbPathToECK4512U_ARJ.Name = "tbPathToECK4512U_ARJ"
        Me.tbPathToECK4512U_ARJ.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToECK4512U_ARJ.TabIndex = 34
        Me.btnFindPathToECK4512U_ARJ.Location = New System.Drawing.Point(726, 295)
        Me.btnFindPathToECK4512U_ARJ.Name = "btnFindPathToECK4512U_ARJ"
        Me.btnFindPathToECK4512U_ARJ.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToECK4512U_ARJ.TabIndex = 35
        Me.btnFindPathToECK4512U_ARJ.Text = "..."
        Me.Label30.Location = New System.Drawing.Point(8, 325)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(300, 16)
        Me.Label30.TabIndex = 36
        Me.Label30.Text = "ECK4512U: уведомления"
        Me.tbPathToECK4512U_UVED.Location = New System.Drawing.Point(312, 322)
        Me.tbPathToECK4512U_UVED.Name = "tbPathToECK4512U_UVED"
        Me.tbPathToECK4512U_UVED.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToECK4512U_UVED.TabIndex = 37
        Me.btnFindPathToECK4512U_UVED.Location = New System.Drawing.Point(726, 321)
        Me.btnFindPathToECK4512U_UVED.Name = "btnFindPathToECK4512U_UVED"
        Me.btnFindPathToECK4512U_UVED.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToECK4512U_UVED.TabIndex = 38
        Me.btnFindPathToECK4512U_UVED.Text = "..."
        Me.Label33.Location = New System.Drawing.Point(8, 351)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(300, 16)
        Me.Label33.TabIndex = 39
        Me.Label33.Text = "ESK4512U: уведомления"
        Me.tbPathToESK4512U_UVED.Location = New System.Drawing.Point(312, 348)
        Me.tbPathToESK4512U_UVED.Name = "tbPathToESK4512U_UVED"
        Me.tbPathToESK4512U_UVED.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToESK4512U_UVED.TabIndex = 40
        Me.btnFindPathToESK4512U_UVED.Location = New System.Drawing.Point(726, 347)
        Me.btnFindPathToESK4512U_UVED.Name = "btnFindPathToESK4512U_UVED"
        Me.btnFindPathToESK4512U_UVED.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToESK4512U_UVED.TabIndex = 41
        Me.btnFindPathToESK4512U_UVED.Text = "..."
        Me.Label34.Location = New System.Drawing.Point(8, 377)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(300, 16)
        Me.Label34.TabIndex = 42
        Me.Label34.Text = "ECC4512U: уведомления"
        Me.tbPathToECC4512U_UVED.Location = New System.Drawing.Point(312, 374)
        Me.tbPathToECC4512U_UVED.Name = "tbPathToECC4512U_UVED"
        Me.tbPathToECC4512U_UVED.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToECC4512U_UVED.TabIndex = 43
        Me.btnFindPathToECC4512U_UVED.Location = New System.Drawing.Point(726, 373)
        Me.btnFindPathToECC4512U_UVED.Name = "btnFindPathToECC4512U_UVED"
        Me.btnFindPathToECC4512U_UVED.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToECC4512U_UVED.TabIndex = 44
        Me.btnFindPathToECC4512U_UVED.Text = "..."
        Me.Label37.Location = New System.Drawing.Point(8, 403)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(300, 16)
        Me.Label37.TabIndex = 45
        Me.Label37.Text = "ESC4512U: уведомления"
        Me.tbPathToESC4512U_UVED.Location = New System.Drawing.Point(312, 400)
        Me.tbPathToESC4512U_UVED.Name = "tbPathToESC4512U_UVED"
        Me.tbPathToESC4512U_UVED.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToESC4512U_UVED.TabIndex = 46
        Me.btnFindPathToESC4512U_UVED.Location = New System.Drawing.Point(726, 399)
        Me.btnFindPathToESC4512U_UVED.Name = "btnFindPathToESC4512U_UVED"
        Me.btnFindPathToESC4512U_UVED.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToESC4512U_UVED.TabIndex = 47
        Me.btnFindPathToESC4512U_UVED.Text = "..."
        Me.Label38.Location = New System.Drawing.Point(8, 429)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(300, 16)
        Me.Label38.TabIndex = 48
        Me.Label38.Text = "ESC4512U"
        Me.tbPathToESC4512U.Location = New System.Drawing.Point(312, 426)
        Me.tbPathToESC4512U.Name = "tbPathToESC4512U"
        Me.tbPathToESC4512U.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToESC4512U.TabIndex = 49
        Me.btnFindPathToESC4512U.Location = New System.Drawing.Point(726, 425)
        Me.btnFindPathToESC4512U.Name = "btnFindPathToESC4512U"
        Me.btnFindPathToESC4512U.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToESC4512U.TabIndex = 50
        Me.btnFindPathToESC4512U.Text = "..."
        Me.Label3.Location = New System.Drawing.Point(8, 455)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(300, 16)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "ESC4512U: квитанции"
        Me.tbPathToESC4512U_KVIT.Location = New System.Drawing.Point(312, 452)
        Me.tbPathToESC4512U_KVIT.Name = "tbPathToESC4512U_KVIT"
        Me.tbPathToESC4512U_KVIT.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToESC4512U_KVIT.TabIndex = 52
        Me.btnFindPathToESC4512U_KVIT.Location = New System.Drawing.Point(726, 451)
        Me.btnFindPathToESC4512U_KVIT.Name = "btnFindPathToESC4512U_KVIT"
        Me.btnFindPathToESC4512U_KVIT.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToESC4512U_KVIT.TabIndex = 53
        Me.btnFindPathToESC4512U_KVIT.Text = "..."
        Me.Label5.Location = New System.Drawing.Point(8, 481)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(300, 16)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "ESC4512U: файлы для шифрования"
        Me.tbPathToESC4512U_KA_Secret.Location = New System.Drawing.Point(312, 478)
        Me.tbPathToESC4512U_KA_Secret.Name = "tbPathToESC4512U_KA_Secret"
        Me.tbPathToESC4512U_KA_Secret.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToESC4512U_KA_Secret.TabIndex = 55
        Me.btnFindPathToESC4512U_KA_Secret.Location = New System.Drawing.Point(726, 477)
        Me.btnFindPathToESC4512U_KA_Secret.Name = "btnFindPathToESC4512U_KA_Secret"
        Me.btnFindPathToESC4512U_KA_Secret.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToESC4512U_KA_Secret.TabIndex = 56
        Me.btnFindPathToESC4512U_KA_Secret.Text = "..."
        Me.Label6.Location = New System.Drawing.Point(8, 507)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(300, 16)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "ESC4512U: архивные файлы"
        Me.tbPathToESC4512U_ARJ.Location = New System.Drawing.Point(312, 504)
        Me.tbPathToESC4512U_ARJ.Name = "tbPathToESC4512U_ARJ"
        Me.tbPathToESC4512U_ARJ.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToESC4512U_ARJ.TabIndex = 58
        Me.btnFindPathToESC4512U_ARJ.Location = New System.Drawing.Point(726, 503)
        Me.btnFindPathToESC4512U_ARJ.Name = "btnFindPathToESC4512U_ARJ"
        Me.btnFindPathToESC4512U_ARJ.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToESC4512U_ARJ.TabIndex = 59
        Me.btnFindPathToESC4512U_ARJ.Text = "..."
        '
        'tab4498U
        '
        Me.tab4498U.AutoScroll = True
        Me.tab4498U.Controls.Add(Me.Label7)
        Me.tab4498U.Controls.Add(Me.tbPathToARJ4498U_VBK)
        Me.tab4498U.Controls.Add(Me.btnFindPathToARJ4498U_VBK)
        Me.tab4498U.Controls.Add(Me.Label8)
        Me.tab4498U.Controls.Add(Me.tbPathToVBK4498U)
        Me.tab4498U.Controls.Add(Me.btnFindPathToVBK4498U)
        Me.tab4498U.Controls.Add(Me.Label9)
        Me.tab4498U.Controls.Add(Me.tbPathToES4498U)
        Me.tab4498U.Controls.Add(Me.btnFindPathToES4498U)
        Me.tab4498U.Controls.Add(Me.Label10)
        Me.tab4498U.Controls.Add(Me.tbgPathToVBK4498U)
        Me.tab4498U.Controls.Add(Me.Label11)
        Me.tab4498U.Controls.Add(Me.tbPathTo_ARJ_308P)
        Me.tab4498U.Controls.Add(Me.Label13)
        Me.tab4498U.Controls.Add(Me.tbPathToESPD4498U)
        Me.tab4498U.Controls.Add(Me.tbFindPathToESPD4498U)
        Me.tab4498U.Controls.Add(Me.Label12)
        Me.tab4498U.Controls.Add(Me.tbPathToARJ4498U_ESPD)
        Me.tab4498U.Controls.Add(Me.btnFindPathToARJ4498U_ESPD)
        Me.tab4498U.Controls.Add(Me.Label16)
        Me.tab4498U.Controls.Add(Me.tbPathToARJ4498U_ES)
        Me.tab4498U.Controls.Add(Me.btnFindPathToARJ4498U_ES)
        Me.tab4498U.Controls.Add(Me.Label15)
        Me.tab4498U.Controls.Add(Me.tbPathToARJ_ESPD4498U_IZV)
        Me.tab4498U.Controls.Add(Me.tbFindPathToARJ_ESPD4498U_IZV)
        Me.tab4498U.Controls.Add(Me.Label32)
        Me.tab4498U.Controls.Add(Me.tbPathToARJ_VBK4498U_IZV)
        Me.tab4498U.Controls.Add(Me.tbFindPathToARJ_VBK4498U_IZV)
        Me.tab4498U.Controls.Add(Me.Label35)
        Me.tab4498U.Controls.Add(Me.tbPathToARJ_ES4498U_IZV)
        Me.tab4498U.Controls.Add(Me.tbFindPathToARJ_ES4498U_IZV)
        Me.tab4498U.Controls.Add(Me.Label17)
        Me.tab4498U.Controls.Add(Me.tbPathToES4498U_IZV)
        Me.tab4498U.Controls.Add(Me.tbFindPathToES4498U_IZV)
        Me.tab4498U.Location = New System.Drawing.Point(4, 22)
        Me.tab4498U.Name = "tab4498U"
        Me.tab4498U.Size = New System.Drawing.Size(768, 534)
        Me.tab4498U.TabIndex = 1
        Me.tab4498U.Text = "4498-У"
        Me.Label7.Location = New System.Drawing.Point(8, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(300, 16)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "ARJ4498U VBK"
        Me.tbPathToARJ4498U_VBK.Location = New System.Drawing.Point(312, 10)
        Me.tbPathToARJ4498U_VBK.Name = "tbPathToARJ4498U_VBK"
        Me.tbPathToARJ4498U_VBK.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToARJ4498U_VBK.TabIndex = 61
        Me.btnFindPathToARJ4498U_VBK.Location = New System.Drawing.Point(726, 9)
        Me.btnFindPathToARJ4498U_VBK.Name = "btnFindPathToARJ4498U_VBK"
        Me.btnFindPathToARJ4498U_VBK.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToARJ4498U_VBK.TabIndex = 62
        Me.btnFindPathToARJ4498U_VBK.Text = "..."
        Me.Label8.Location = New System.Drawing.Point(8, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(300, 16)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "VBK4498U"
        Me.tbPathToVBK4498U.Location = New System.Drawing.Point(312, 36)
        Me.tbPathToVBK4498U.Name = "tbPathToVBK4498U"
        Me.tbPathToVBK4498U.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToVBK4498U.TabIndex = 64
        Me.btnFindPathToVBK4498U.Location = New System.Drawing.Point(726, 35)
        Me.btnFindPathToVBK4498U.Name = "btnFindPathToVBK4498U"
        Me.btnFindPathToVBK4498U.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToVBK4498U.TabIndex = 65
        Me.btnFindPathToVBK4498U.Text = "..."
        Me.Label9.Location = New System.Drawing.Point(8, 65)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(300, 16)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "ES4498U"
        Me.tbPathToES4498U.Location = New System.Drawing.Point(312, 62)
        Me.tbPathToES4498U.Name = "tbPathToES4498U"
        Me.tbPathToES4498U.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToES4498U.TabIndex = 67
        Me.btnFindPathToES4498U.Location = New System.Drawing.Point(726, 61)
        Me.btnFindPathToES4498U.Name = "btnFindPathToES4498U"
        Me.btnFindPathToES4498U.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToES4498U.TabIndex = 68
        Me.btnFindPathToES4498U.Text = "..."
        Me.Label10.Location = New System.Drawing.Point(8, 91)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(300, 16)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "VBK4498U"
        Me.tbgPathToVBK4498U.Location = New System.Drawing.Point(312, 88)
        Me.tbgPathToVBK4498U.Name = "tbgPathToVBK4498U"
        Me.tbgPathToVBK4498U.Size = New System.Drawing.Size(410, 20)
        Me.tbgPathToVBK4498U.TabIndex = 70
        Me.Label11.Location = New System.Drawing.Point(8, 117)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(300, 16)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = "ARJ 308P"
        Me.tbPathTo_ARJ_308P.Location = New System.Drawing.Point(312, 114)
        Me.tbPathTo_ARJ_308P.Name = "tbPathTo_ARJ_308P"
        Me.tbPathTo_ARJ_308P.Size = New System.Drawing.Size(410, 20)
        Me.tbPathTo_ARJ_308P.TabIndex = 72
        Me.Label13.Location = New System.Drawing.Point(8, 143)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(300, 16)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = "ESPD4498U"
        Me.tbPathToESPD4498U.Location = New System.Drawing.Point(312, 140)
        Me.tbPathToESPD4498U.Name = "tbPathToESPD4498U"
        Me.tbPathToESPD4498U.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToESPD4498U.TabIndex = 74
        Me.tbFindPathToESPD4498U.Location = New System.Drawing.Point(726, 139)
        Me.tbFindPathToESPD4498U.Name = "tbFindPathToESPD4498U"
        Me.tbFindPathToESPD4498U.Size = New System.Drawing.Size(26, 22)
        Me.tbFindPathToESPD4498U.TabIndex = 75
        Me.tbFindPathToESPD4498U.Text = "..."
        Me.Label12.Location = New System.Drawing.Point(8, 169)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(300, 16)
        Me.Label12.TabIndex = 76
        Me.Label12.Text = "ARJ4498U ESPD"
        Me.tbPathToARJ4498U_ESPD.Location = New System.Drawing.Point(312, 166)
        Me.tbPathToARJ4498U_ESPD.Name = "tbPathToARJ4498U_ESPD"
        Me.tbPathToARJ4498U_ESPD.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToARJ4498U_ESPD.TabIndex = 77
        Me.btnFindPathToARJ4498U_ESPD.Location = New System.Drawing.Point(726, 165)
        Me.btnFindPathToARJ4498U_ESPD.Name = "btnFindPathToARJ4498U_ESPD"
        Me.btnFindPathToARJ4498U_ESPD.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToARJ4498U_ESPD.TabIndex = 78
        Me.btnFindPathToARJ4498U_ESPD.Text = "..."
        Me.Label16.Location = New System.Drawing.Point(8, 195)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(300, 16)
        Me.Label16.TabIndex = 79
        Me.Label16.Text = "ARJ4498U ES"
        Me.tbPathToARJ4498U_ES.Location = New System.Drawing.Point(312, 192)
        Me.tbPathToARJ4498U_ES.Name = "tbPathToARJ4498U_ES"
        Me.tbPathToARJ4498U_ES.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToARJ4498U_ES.TabIndex = 80
        Me.btnFindPathToARJ4498U_ES.Location = New System.Drawing.Point(726, 191)
        Me.btnFindPathToARJ4498U_ES.Name = "btnFindPathToARJ4498U_ES"
        Me.btnFindPathToARJ4498U_ES.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToARJ4498U_ES.TabIndex = 81
        Me.btnFindPathToARJ4498U_ES.Text = "..."
        Me.Label15.Location = New System.Drawing.Point(8, 221)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(300, 16)
        Me.Label15.TabIndex = 82
        Me.Label15.Text = "ARJ ESPD4498U: извещения"
        Me.tbPathToARJ_ESPD4498U_IZV.Location = New System.Drawing.Point(312, 218)
        Me.tbPathToARJ_ESPD4498U_IZV.Name = "tbPathToARJ_ESPD4498U_IZV"
        Me.tbPathToARJ_ESPD4498U_IZV.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToARJ_ESPD4498U_IZV.TabIndex = 83
        Me.tbFindPathToARJ_ESPD4498U_IZV.Location = New System.Drawing.Point(726, 217)
        Me.tbFindPathToARJ_ESPD4498U_IZV.Name = "tbFindPathToARJ_ESPD4498U_IZV"
        Me.tbFindPathToARJ_ESPD4498U_IZV.Size = New System.Drawing.Size(26, 22)
        Me.tbFindPathToARJ_ESPD4498U_IZV.TabIndex = 84
        Me.tbFindPathToARJ_ESPD4498U_IZV.Text = "..."
        Me.Label32.Location = New System.Drawing.Point(8, 247)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(300, 16)
        Me.Label32.TabIndex = 85
        Me.Label32.Text = "ARJ VBK4498U: извещения"
        Me.tbPathToARJ_VBK4498U_IZV.Location = New System.Drawing.Point(312, 244)
        Me.tbPathToARJ_VBK4498U_IZV.Name = "tbPathToARJ_VBK4498U_IZV"
        Me.tbPathToARJ_VBK4498U_IZV.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToARJ_VBK4498U_IZV.TabIndex = 86
        Me.tbFindPathToARJ_VBK4498U_IZV.Location = New System.Drawing.Point(726, 243)
        Me.tbFindPathToARJ_VBK4498U_IZV.Name = "tbFindPathToARJ_VBK4498U_IZV"
        Me.tbFindPathToARJ_VBK4498U_IZV.Size = New System.Drawing.Size(26, 22)
        Me.tbFindPathToARJ_VBK4498U_IZV.TabIndex = 87
        Me.tbFindPathToARJ_VBK4498U_IZV.Text = "..."
        Me.Label35.Location = New System.Drawing.Point(8, 273)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(300, 16)
        Me.Label35.TabIndex = 88
        Me.Label35.Text = "ARJ ES4498U: извещения"
        Me.tbPathToARJ_ES4498U_IZV.Location = New System.Drawing.Point(312, 270)
        Me.tbPathToARJ_ES4498U_IZV.Name = "tbPathToARJ_ES4498U_IZV"
        Me.tbPathToARJ_ES4498U_IZV.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToARJ_ES4498U_IZV.TabIndex = 89
        Me.tbFindPathToARJ_ES4498U_IZV.Location = New System.Drawing.Point(726, 269)
        Me.tbFindPathToARJ_ES4498U_IZV.Name = "tbFindPathToARJ_ES4498U_IZV"
        Me.tbFindPathToARJ_ES4498U_IZV.Size = New System.Drawing.Size(26, 22)
        Me.tbFindPathToARJ_ES4498U_IZV.TabIndex = 90
        Me.tbFindPathToARJ_ES4498U_IZV.Text = "..."
        Me.Label17.Location = New System.Drawing.Point(8, 299)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(300, 16)
        Me.Label17.TabIndex = 91
        Me.Label17.Text = "ES4498U: извещения"
        Me.tbPathToES4498U_IZV.Location = New System.Drawing.Point(312, 296)
        Me.tbPathToES4498U_IZV.Name = "tbPathToES4498U_IZV"
        Me.tbPathToES4498U_IZV.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToES4498U_IZV.TabIndex = 92
        Me.tbFindPathToES4498U_IZV.Location = New System.Drawing.Point(726, 295)
        Me.tbFindPathToES4498U_IZV.Name = "tbFindPathToES4498U_IZV"
        Me.tbFindPathToES4498U_IZV.Size = New System.Drawing.Size(26, 22)
        Me.tbFindPathToES4498U_IZV.TabIndex = 93
        Me.tbFindPathToES4498U_IZV.Text = "..."
        '
        'tab172U
        '
        Me.tab172U.AutoScroll = True
        Me.tab172U.Controls.Add(Me.Label31)
        Me.tab172U.Controls.Add(Me.tbPathToES172U_UVED)
        Me.tab172U.Controls.Add(Me.btnFindPathToES172U_UVED)
        Me.tab172U.Controls.Add(Me.Label36)
        Me.tab172U.Controls.Add(Me.tbPathToES172U_ARJ)
        Me.tab172U.Controls.Add(Me.btnFindPathToES172U_ARJ)
        Me.tab172U.Controls.Add(Me.Label41)
        Me.tab172U.Controls.Add(Me.tbPathToES172U_KA_Secret)
        Me.tab172U.Controls.Add(Me.btnFindPathToES172U_KA_Secret)
        Me.tab172U.Controls.Add(Me.Label40)
        Me.tab172U.Controls.Add(Me.tbPathToES172U)
        Me.tab172U.Controls.Add(Me.btnFindPathToES172U)
        Me.tab172U.Controls.Add(Me.Label47)
        Me.tab172U.Controls.Add(Me.tbPathToES172U_KVIT)
        Me.tab172U.Controls.Add(Me.btnFindPathToES172U_KVIT)
        Me.tab172U.Location = New System.Drawing.Point(4, 22)
        Me.tab172U.Name = "tab172U"
        Me.tab172U.Size = New System.Drawing.Size(768, 534)
        Me.tab172U.TabIndex = 2
        Me.tab172U.Text = "172-У"
        Me.Label31.Location = New System.Drawing.Point(8, 13)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(300, 16)
        Me.Label31.TabIndex = 94
        Me.Label31.Text = "ES172U: уведомления"
        Me.tbPathToES172U_UVED.Location = New System.Drawing.Point(312, 10)
        Me.tbPathToES172U_UVED.Name = "tbPathToES172U_UVED"
        Me.tbPathToES172U_UVED.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToES172U_UVED.TabIndex = 95
        Me.btnFindPathToES172U_UVED.Location = New System.Drawing.Point(726, 9)
        Me.btnFindPathToES172U_UVED.Name = "btnFindPathToES172U_UVED"
        Me.btnFindPathToES172U_UVED.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToES172U_UVED.TabIndex = 96
        Me.btnFindPathToES172U_UVED.Text = "..."
        Me.Label36.Location = New System.Drawing.Point(8, 39)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(300, 16)
        Me.Label36.TabIndex = 97
        Me.Label36.Text = "ES172U: архивные файлы"
        Me.tbPathToES172U_ARJ.Location = New System.Drawing.Point(312, 36)
        Me.tbPathToES172U_ARJ.Name = "tbPathToES172U_ARJ"
        Me.tbPathToES172U_ARJ.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToES172U_ARJ.TabIndex = 98
        Me.btnFindPathToES172U_ARJ.Location = New System.Drawing.Point(726, 35)
        Me.btnFindPathToES172U_ARJ.Name = "btnFindPathToES172U_ARJ"
        Me.btnFindPathToES172U_ARJ.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToES172U_ARJ.TabIndex = 99
        Me.btnFindPathToES172U_ARJ.Text = "..."
        Me.Label41.Location = New System.Drawing.Point(8, 65)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(300, 16)
        Me.Label41.TabIndex = 100
        Me.Label41.Text = "ES172U: файлы для шифрования"
        Me.tbPathToES172U_KA_Secret.Location = New System.Drawing.Point(312, 62)
        Me.tbPathToES172U_KA_Secret.Name = "tbPathToES172U_KA_Secret"
        Me.tbPathToES172U_KA_Secret.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToES172U_KA_Secret.TabIndex = 101
        Me.btnFindPathToES172U_KA_Secret.Location = New System.Drawing.Point(726, 61)
        Me.btnFindPathToES172U_KA_Secret.Name = "btnFindPathToES172U_KA_Secret"
        Me.btnFindPathToES172U_KA_Secret.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToES172U_KA_Secret.TabIndex = 102
        Me.btnFindPathToES172U_KA_Secret.Text = "..."
        Me.Label40.Location = New System.Drawing.Point(8, 91)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(300, 16)
        Me.Label40.TabIndex = 103
        Me.Label40.Text = "ES172U"
        Me.tbPathToES172U.Location = New System.Drawing.Point(312, 88)
        Me.tbPathToES172U.Name = "tbPathToES172U"
        Me.tbPathToES172U.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToES172U.TabIndex = 104
        Me.btnFindPathToES172U.Location = New System.Drawing.Point(726, 87)
        Me.btnFindPathToES172U.Name = "btnFindPathToES172U"
        Me.btnFindPathToES172U.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToES172U.TabIndex = 105
        Me.btnFindPathToES172U.Text = "..."
        Me.Label47.Location = New System.Drawing.Point(8, 117)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(300, 16)
        Me.Label47.TabIndex = 106
        Me.Label47.Text = "ES172U: квитанции"
        Me.tbPathToES172U_KVIT.Location = New System.Drawing.Point(312, 114)
        Me.tbPathToES172U_KVIT.Name = "tbPathToES172U_KVIT"
        Me.tbPathToES172U_KVIT.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToES172U_KVIT.TabIndex = 107
        Me.btnFindPathToES172U_KVIT.Location = New System.Drawing.Point(726, 113)
        Me.btnFindPathToES172U_KVIT.Name = "btnFindPathToES172U_KVIT"
        Me.btnFindPathToES172U_KVIT.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToES172U_KVIT.TabIndex = 108
        Me.btnFindPathToES172U_KVIT.Text = "..."
        '
        'tab788P
        '
        Me.tab788P.AutoScroll = True
        Me.tab788P.Controls.Add(Me.Label46)
        Me.tab788P.Controls.Add(Me.tbPathToES788P_UVED)
        Me.tab788P.Controls.Add(Me.btnFindPathToES788P_UVED)
        Me.tab788P.Controls.Add(Me.Label43)
        Me.tab788P.Controls.Add(Me.tbPathToES788P_ARJ)
        Me.tab788P.Controls.Add(Me.btnFindPathToES788P_ARJ)
        Me.tab788P.Controls.Add(Me.Label42)
        Me.tab788P.Controls.Add(Me.tbPathToES788P_KA_Secret)
        Me.tab788P.Controls.Add(Me.btnFindPathToES788P_KA_Secret)
        Me.tab788P.Controls.Add(Me.Label49)
        Me.tab788P.Controls.Add(Me.tbPathToES788P)
        Me.tab788P.Controls.Add(Me.btnFindPathToES788P)
        Me.tab788P.Controls.Add(Me.Label50)
        Me.tab788P.Controls.Add(Me.tbPathToES788P_KVIT)
        Me.tab788P.Controls.Add(Me.btnFindPathToES788P_KVIT)
        Me.tab788P.Controls.Add(Me.Label51)
        Me.tab788P.Controls.Add(Me.tbPathToZAPROS788P_UVED)
        Me.tab788P.Controls.Add(Me.btnFindPathToZAPROS788P_UVED)
        Me.tab788P.Controls.Add(Me.Label39)
        Me.tab788P.Controls.Add(Me.tbPathToZAPROS788P_ARJ)
        Me.tab788P.Controls.Add(Me.btnFindPathToZAPROS788P_ARJ)
        Me.tab788P.Controls.Add(Me.Label45)
        Me.tab788P.Controls.Add(Me.tbPathToZAPROS788P_KA_Secret)
        Me.tab788P.Controls.Add(Me.btnFindPathToZAPROS788P_KA_Secret)
        Me.tab788P.Controls.Add(Me.Label60)
        Me.tab788P.Controls.Add(Me.tbPathToZAPROS788P)
        Me.tab788P.Controls.Add(Me.btnFindPathToZAPROS788P)
        Me.tab788P.Controls.Add(Me.Label61)
        Me.tab788P.Controls.Add(Me.tbPathToZAPROS788P_DT)
        Me.tab788P.Controls.Add(Me.btnFindPathToZAPROS788P_DT)
        Me.tab788P.Location = New System.Drawing.Point(4, 22)
        Me.tab788P.Name = "tab788P"
        Me.tab788P.Size = New System.Drawing.Size(768, 534)
        Me.tab788P.TabIndex = 3
        Me.tab788P.Text = "788-П"
        Me.Label46.Location = New System.Drawing.Point(8, 13)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(300, 16)
        Me.Label46.TabIndex = 109
        Me.Label46.Text = "ES788P: уведомления"
        Me.tbPathToES788P_UVED.Location = New System.Drawing.Point(312, 10)
        Me.tbPathToES788P_UVED.Name = "tbPathToES788P_UVED"
        Me.tbPathToES788P_UVED.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToES788P_UVED.TabIndex = 110
        Me.btnFindPathToES788P_UVED.Location = New System.Drawing.Point(726, 9)
        Me.btnFindPathToES788P_UVED.Name = "btnFindPathToES788P_UVED"
        Me.btnFindPathToES788P_UVED.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToES788P_UVED.TabIndex = 111
        Me.btnFindPathToES788P_UVED.Text = "..."
        Me.Label43.Location = New System.Drawing.Point(8, 39)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(300, 16)
        Me.Label43.TabIndex = 112
        Me.Label43.Text = "ES788P: архивные файлы"
        Me.tbPathToES788P_ARJ.Location = New System.Drawing.Point(312, 36)
        Me.tbPathToES788P_ARJ.Name = "tbPathToES788P_ARJ"
        Me.tbPathToES788P_ARJ.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToES788P_ARJ.TabIndex = 113
        Me.btnFindPathToES788P_ARJ.Location = New System.Drawing.Point(726, 35)
        Me.btnFindPathToES788P_ARJ.Name = "btnFindPathToES788P_ARJ"
        Me.btnFindPathToES788P_ARJ.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToES788P_ARJ.TabIndex = 114
        Me.btnFindPathToES788P_ARJ.Text = "..."
        Me.Label42.Location = New System.Drawing.Point(8, 65)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(300, 16)
        Me.Label42.TabIndex = 115
        Me.Label42.Text = "ES788P: файлы для шифрования"
        Me.tbPathToES788P_KA_Secret.Location = New System.Drawing.Point(312, 62)
        Me.tbPathToES788P_KA_Secret.Name = "tbPathToES788P_KA_Secret"
        Me.tbPathToES788P_KA_Secret.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToES788P_KA_Secret.TabIndex = 116
        Me.btnFindPathToES788P_KA_Secret.Location = New System.Drawing.Point(726, 61)
        Me.btnFindPathToES788P_KA_Secret.Name = "btnFindPathToES788P_KA_Secret"
        Me.btnFindPathToES788P_KA_Secret.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToES788P_KA_Secret.TabIndex = 117
        Me.btnFindPathToES788P_KA_Secret.Text = "..."
        Me.Label49.Location = New System.Drawing.Point(8, 91)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(300, 16)
        Me.Label49.TabIndex = 118
        Me.Label49.Text = "ES788P"
        Me.tbPathToES788P.Location = New System.Drawing.Point(312, 88)
        Me.tbPathToES788P.Name = "tbPathToES788P"
        Me.tbPathToES788P.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToES788P.TabIndex = 119
        Me.btnFindPathToES788P.Location = New System.Drawing.Point(726, 87)
        Me.btnFindPathToES788P.Name = "btnFindPathToES788P"
        Me.btnFindPathToES788P.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToES788P.TabIndex = 120
        Me.btnFindPathToES788P.Text = "..."
        Me.Label50.Location = New System.Drawing.Point(8, 117)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(300, 16)
        Me.Label50.TabIndex = 121
        Me.Label50.Text = "ES788P: квитанции"
        Me.tbPathToES788P_KVIT.Location = New System.Drawing.Point(312, 114)
        Me.tbPathToES788P_KVIT.Name = "tbPathToES788P_KVIT"
        Me.tbPathToES788P_KVIT.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToES788P_KVIT.TabIndex = 122
        Me.btnFindPathToES788P_KVIT.Location = New System.Drawing.Point(726, 113)
        Me.btnFindPathToES788P_KVIT.Name = "btnFindPathToES788P_KVIT"
        Me.btnFindPathToES788P_KVIT.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToES788P_KVIT.TabIndex = 123
        Me.btnFindPathToES788P_KVIT.Text = "..."
        Me.Label51.Location = New System.Drawing.Point(8, 143)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(300, 16)
        Me.Label51.TabIndex = 124
        Me.Label51.Text = "ZAPROS788P: уведомления"
        Me.tbPathToZAPROS788P_UVED.Location = New System.Drawing.Point(312, 140)
        Me.tbPathToZAPROS788P_UVED.Name = "tbPathToZAPROS788P_UVED"
        Me.tbPathToZAPROS788P_UVED.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToZAPROS788P_UVED.TabIndex = 125
        Me.btnFindPathToZAPROS788P_UVED.Location = New System.Drawing.Point(726, 139)
        Me.btnFindPathToZAPROS788P_UVED.Name = "btnFindPathToZAPROS788P_UVED"
        Me.btnFindPathToZAPROS788P_UVED.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToZAPROS788P_UVED.TabIndex = 126
        Me.btnFindPathToZAPROS788P_UVED.Text = "..."
        Me.Label39.Location = New System.Drawing.Point(8, 169)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(300, 16)
        Me.Label39.TabIndex = 127
        Me.Label39.Text = "ZAPROS788P: архивные файлы"
        Me.tbPathToZAPROS788P_ARJ.Location = New System.Drawing.Point(312, 166)
        Me.tbPathToZAPROS788P_ARJ.Name = "tbPathToZAPROS788P_ARJ"
        Me.tbPathToZAPROS788P_ARJ.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToZAPROS788P_ARJ.TabIndex = 128
        Me.btnFindPathToZAPROS788P_ARJ.Location = New System.Drawing.Point(726, 165)
        Me.btnFindPathToZAPROS788P_ARJ.Name = "btnFindPathToZAPROS788P_ARJ"
        Me.btnFindPathToZAPROS788P_ARJ.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToZAPROS788P_ARJ.TabIndex = 129
        Me.btnFindPathToZAPROS788P_ARJ.Text = "..."
        Me.Label45.Location = New System.Drawing.Point(8, 195)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(300, 16)
        Me.Label45.TabIndex = 130
        Me.Label45.Text = "ZAPROS788P: файлы для шифрования"
        Me.tbPathToZAPROS788P_KA_Secret.Location = New System.Drawing.Point(312, 192)
        Me.tbPathToZAPROS788P_KA_Secret.Name = "tbPathToZAPROS788P_KA_Secret"
        Me.tbPathToZAPROS788P_KA_Secret.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToZAPROS788P_KA_Secret.TabIndex = 131
        Me.btnFindPathToZAPROS788P_KA_Secret.Location = New System.Drawing.Point(726, 191)
        Me.btnFindPathToZAPROS788P_KA_Secret.Name = "btnFindPathToZAPROS788P_KA_Secret"
        Me.btnFindPathToZAPROS788P_KA_Secret.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToZAPROS788P_KA_Secret.TabIndex = 132
        Me.btnFindPathToZAPROS788P_KA_Secret.Text = "..."
        Me.Label60.Location = New System.Drawing.Point(8, 221)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(300, 16)
        Me.Label60.TabIndex = 133
        Me.Label60.Text = "ZAPROS788P"
        Me.tbPathToZAPROS788P.Location = New System.Drawing.Point(312, 218)
        Me.tbPathToZAPROS788P.Name = "tbPathToZAPROS788P"
        Me.tbPathToZAPROS788P.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToZAPROS788P.TabIndex = 134
        Me.btnFindPathToZAPROS788P.Location = New System.Drawing.Point(726, 217)
        Me.btnFindPathToZAPROS788P.Name = "btnFindPathToZAPROS788P"
        Me.btnFindPathToZAPROS788P.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToZAPROS788P.TabIndex = 135
        Me.btnFindPathToZAPROS788P.Text = "..."
        Me.Label61.Location = New System.Drawing.Point(8, 247)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(300, 16)
        Me.Label61.TabIndex = 136
        Me.Label61.Text = "ZAPROS788P: ДТ"
        Me.tbPathToZAPROS788P_DT.Location = New System.Drawing.Point(312, 244)
        Me.tbPathToZAPROS788P_DT.Name = "tbPathToZAPROS788P_DT"
        Me.tbPathToZAPROS788P_DT.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToZAPROS788P_DT.TabIndex = 137
        Me.btnFindPathToZAPROS788P_DT.Location = New System.Drawing.Point(726, 243)
        Me.btnFindPathToZAPROS788P_DT.Name = "btnFindPathToZAPROS788P_DT"
        Me.btnFindPathToZAPROS788P_DT.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToZAPROS788P_DT.TabIndex = 138
        Me.btnFindPathToZAPROS788P_DT.Text = "..."
        '
        'tabDirCB
        '
        Me.tabDirCB.AutoScroll = True
        Me.tabDirCB.Controls.Add(Me.Label62)
        Me.tabDirCB.Controls.Add(Me.tbPathF665)
        Me.tabDirCB.Controls.Add(Me.btnFindPathF665)
        Me.tabDirCB.Controls.Add(Me.Label63)
        Me.tabDirCB.Controls.Add(Me.tbPathCentralBank)
        Me.tabDirCB.Controls.Add(Me.btnFindPathCentralBank)
        Me.tabDirCB.Controls.Add(Me.Label48)
        Me.tabDirCB.Controls.Add(Me.tbPathF664)
        Me.tabDirCB.Controls.Add(Me.btnFindPathF664)
        Me.tabDirCB.Controls.Add(Me.Label65)
        Me.tabDirCB.Controls.Add(Me.tbPathF402)
        Me.tabDirCB.Controls.Add(Me.btnFindPathF402)
        Me.tabDirCB.Controls.Add(Me.Label67)
        Me.tabDirCB.Controls.Add(Me.tbPathToVBKRequest)
        Me.tabDirCB.Controls.Add(Me.btnPathToVBKRequest)
        Me.tabDirCB.Controls.Add(Me.Label69)
        Me.tabDirCB.Controls.Add(Me.tbPathToVBKRequest_ARJ)
        Me.tabDirCB.Controls.Add(Me.btnPathToVBKRequest_ARJ)
        Me.tabDirCB.Controls.Add(Me.Label70)
        Me.tabDirCB.Controls.Add(Me.tbPathToVBKRequest_KA)
        Me.tabDirCB.Controls.Add(Me.btnPathToVBKRequest_KA)
        Me.tabDirCB.Location = New System.Drawing.Point(4, 22)
        Me.tabDirCB.Name = "tabDirCB"
        Me.tabDirCB.Size = New System.Drawing.Size(768, 534)
        Me.tabDirCB.TabIndex = 4
        Me.tabDirCB.Text = "Банк России"
        Me.Label62.Location = New System.Drawing.Point(8, 13)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(300, 16)
        Me.Label62.TabIndex = 139
        Me.Label62.Text = "Форма 0409665"
        Me.tbPathF665.Location = New System.Drawing.Point(312, 10)
        Me.tbPathF665.Name = "tbPathF665"
        Me.tbPathF665.Size = New System.Drawing.Size(410, 20)
        Me.tbPathF665.TabIndex = 140
        Me.btnFindPathF665.Location = New System.Drawing.Point(726, 9)
        Me.btnFindPathF665.Name = "btnFindPathF665"
        Me.btnFindPathF665.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathF665.TabIndex = 141
        Me.btnFindPathF665.Text = "..."
        Me.Label63.Location = New System.Drawing.Point(8, 39)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(300, 16)
        Me.Label63.TabIndex = 142
        Me.Label63.Text = "Файлы для Банка России"
        Me.tbPathCentralBank.Location = New System.Drawing.Point(312, 36)
        Me.tbPathCentralBank.Name = "tbPathCentralBank"
        Me.tbPathCentralBank.Size = New System.Drawing.Size(410, 20)
        Me.tbPathCentralBank.TabIndex = 143
        Me.btnFindPathCentralBank.Location = New System.Drawing.Point(726, 35)
        Me.btnFindPathCentralBank.Name = "btnFindPathCentralBank"
        Me.btnFindPathCentralBank.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathCentralBank.TabIndex = 144
        Me.btnFindPathCentralBank.Text = "..."
        Me.Label48.Location = New System.Drawing.Point(8, 65)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(300, 16)
        Me.Label48.TabIndex = 145
        Me.Label48.Text = "Форма 0409664"
        Me.tbPathF664.Location = New System.Drawing.Point(312, 62)
        Me.tbPathF664.Name = "tbPathF664"
        Me.tbPathF664.Size = New System.Drawing.Size(410, 20)
        Me.tbPathF664.TabIndex = 146
        Me.btnFindPathF664.Location = New System.Drawing.Point(726, 61)
        Me.btnFindPathF664.Name = "btnFindPathF664"
        Me.btnFindPathF664.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathF664.TabIndex = 147
        Me.btnFindPathF664.Text = "..."
        Me.Label65.Location = New System.Drawing.Point(8, 91)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(300, 16)
        Me.Label65.TabIndex = 148
        Me.Label65.Text = "Форма 0409402"
        Me.tbPathF402.Location = New System.Drawing.Point(312, 88)
        Me.tbPathF402.Name = "tbPathF402"
        Me.tbPathF402.Size = New System.Drawing.Size(410, 20)
        Me.tbPathF402.TabIndex = 149
        Me.btnFindPathF402.Location = New System.Drawing.Point(726, 87)
        Me.btnFindPathF402.Name = "btnFindPathF402"
        Me.btnFindPathF402.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathF402.TabIndex = 150
        Me.btnFindPathF402.Text = "..."
        Me.Label67.Location = New System.Drawing.Point(8, 117)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(300, 16)
        Me.Label67.TabIndex = 151
        Me.Label67.Text = "VBKRequest"
        Me.tbPathToVBKRequest.Location = New System.Drawing.Point(312, 114)
        Me.tbPathToVBKRequest.Name = "tbPathToVBKRequest"
        Me.tbPathToVBKRequest.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToVBKRequest.TabIndex = 152
        Me.btnPathToVBKRequest.Location = New System.Drawing.Point(726, 113)
        Me.btnPathToVBKRequest.Name = "btnPathToVBKRequest"
        Me.btnPathToVBKRequest.Size = New System.Drawing.Size(26, 22)
        Me.btnPathToVBKRequest.TabIndex = 153
        Me.btnPathToVBKRequest.Text = "..."
        Me.Label69.Location = New System.Drawing.Point(8, 143)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(300, 16)
        Me.Label69.TabIndex = 154
        Me.Label69.Text = "VBKRequest: архивные файлы"
        Me.tbPathToVBKRequest_ARJ.Location = New System.Drawing.Point(312, 140)
        Me.tbPathToVBKRequest_ARJ.Name = "tbPathToVBKRequest_ARJ"
        Me.tbPathToVBKRequest_ARJ.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToVBKRequest_ARJ.TabIndex = 155
        Me.btnPathToVBKRequest_ARJ.Location = New System.Drawing.Point(726, 139)
        Me.btnPathToVBKRequest_ARJ.Name = "btnPathToVBKRequest_ARJ"
        Me.btnPathToVBKRequest_ARJ.Size = New System.Drawing.Size(26, 22)
        Me.btnPathToVBKRequest_ARJ.TabIndex = 156
        Me.btnPathToVBKRequest_ARJ.Text = "..."
        Me.Label70.Location = New System.Drawing.Point(8, 169)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(300, 16)
        Me.Label70.TabIndex = 157
        Me.Label70.Text = "VBKRequest: файлы для шифрования"
        Me.tbPathToVBKRequest_KA.Location = New System.Drawing.Point(312, 166)
        Me.tbPathToVBKRequest_KA.Name = "tbPathToVBKRequest_KA"
        Me.tbPathToVBKRequest_KA.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToVBKRequest_KA.TabIndex = 158
        Me.btnPathToVBKRequest_KA.Location = New System.Drawing.Point(726, 165)
        Me.btnPathToVBKRequest_KA.Name = "btnPathToVBKRequest_KA"
        Me.btnPathToVBKRequest_KA.Size = New System.Drawing.Size(26, 22)
        Me.btnPathToVBKRequest_KA.TabIndex = 159
        Me.btnPathToVBKRequest_KA.Text = "..."
        '
        'tabDirFTC_FNS
        '
        Me.tabDirFTC_FNS.AutoScroll = True
        Me.tabDirFTC_FNS.Controls.Add(Me.Label72)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathToFTS_1459PP_KVIT)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathToFTS_1459PP_KVIT)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label77)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathFromFTS_1459PP_EM)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathFromFTS_1459PP_EM)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label78)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathFromFTS_1459PP_UVED)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathFromFTS_1459PP_UVED)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label79)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathToFTS_1459PP_ARJ_KVIT)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathToFTS_1459PP_ARJ_KVIT)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label80)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathToFTS_1459PP_KVIT_Secret)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathToFTS_1459PP_KVIT_Secret)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label44)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathFromFTS_1459PP_ARJ_EM)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathFromFTS_1459PP_ARJ_EM)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label52)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathToFNS211PR_ARJ)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathToFNS211PR_ARJ)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label53)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathToFNS211PR_KA_Secret)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathToFNS211PR_KA_Secret)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label58)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathToFNS211PR)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathToFNS211PR)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label59)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathFromFNS211PR)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathFromFNS211PR)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label71)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathFromFTS_347PP_ARJ_EM)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathFromFTS_347PP_ARJ_EM)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label54)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathToFTS_347PP_KVIT_Secret)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathToFTS_347PP_KVIT_Secret)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label55)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathFromFTS_347PP_UVED)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathFromFTS_347PP_UVED)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label56)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathToFTS_347PP_ARJ_KVIT)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathToFTS_347PP_ARJ_KVIT)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label57)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathToFTS_347PP_KVIT)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathToFTS_347PP_KVIT)
        Me.tabDirFTC_FNS.Controls.Add(Me.Label64)
        Me.tabDirFTC_FNS.Controls.Add(Me.tbPathFromFTS_347PP_EM)
        Me.tabDirFTC_FNS.Controls.Add(Me.btnFindPathFromFTS_347PP_EM)
        Me.tabDirFTC_FNS.Location = New System.Drawing.Point(4, 22)
        Me.tabDirFTC_FNS.Name = "tabDirFTC_FNS"
        Me.tabDirFTC_FNS.Size = New System.Drawing.Size(768, 534)
        Me.tabDirFTC_FNS.TabIndex = 5
        Me.tabDirFTC_FNS.Text = "ФТС, ФНС"
        Me.Label72.Location = New System.Drawing.Point(8, 13)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(300, 16)
        Me.Label72.TabIndex = 160
        Me.Label72.Text = "FTS 1459PP: квитанции"
        Me.tbPathToFTS_1459PP_KVIT.Location = New System.Drawing.Point(312, 10)
        Me.tbPathToFTS_1459PP_KVIT.Name = "tbPathToFTS_1459PP_KVIT"
        Me.tbPathToFTS_1459PP_KVIT.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToFTS_1459PP_KVIT.TabIndex = 161
        Me.btnFindPathToFTS_1459PP_KVIT.Location = New System.Drawing.Point(726, 9)
        Me.btnFindPathToFTS_1459PP_KVIT.Name = "btnFindPathToFTS_1459PP_KVIT"
        Me.btnFindPathToFTS_1459PP_KVIT.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToFTS_1459PP_KVIT.TabIndex = 162
        Me.btnFindPathToFTS_1459PP_KVIT.Text = "..."
        Me.Label77.Location = New System.Drawing.Point(8, 39)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(300, 16)
        Me.Label77.TabIndex = 163
        Me.Label77.Text = "Входящие FTS 1459PP: электронные сообщения"
        Me.tbPathFromFTS_1459PP_EM.Location = New System.Drawing.Point(312, 36)
        Me.tbPathFromFTS_1459PP_EM.Name = "tbPathFromFTS_1459PP_EM"
        Me.tbPathFromFTS_1459PP_EM.Size = New System.Drawing.Size(410, 20)
        Me.tbPathFromFTS_1459PP_EM.TabIndex = 164
        Me.btnFindPathFromFTS_1459PP_EM.Location = New System.Drawing.Point(726, 35)
        Me.btnFindPathFromFTS_1459PP_EM.Name = "btnFindPathFromFTS_1459PP_EM"
        Me.btnFindPathFromFTS_1459PP_EM.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathFromFTS_1459PP_EM.TabIndex = 165
        Me.btnFindPathFromFTS_1459PP_EM.Text = "..."
        Me.Label78.Location = New System.Drawing.Point(8, 65)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(300, 16)
        Me.Label78.TabIndex = 166
        Me.Label78.Text = "Входящие FTS 1459PP: уведомления"
        Me.tbPathFromFTS_1459PP_UVED.Location = New System.Drawing.Point(312, 62)
        Me.tbPathFromFTS_1459PP_UVED.Name = "tbPathFromFTS_1459PP_UVED"
        Me.tbPathFromFTS_1459PP_UVED.Size = New System.Drawing.Size(410, 20)
        Me.tbPathFromFTS_1459PP_UVED.TabIndex = 167
        Me.btnFindPathFromFTS_1459PP_UVED.Location = New System.Drawing.Point(726, 61)
        Me.btnFindPathFromFTS_1459PP_UVED.Name = "btnFindPathFromFTS_1459PP_UVED"
        Me.btnFindPathFromFTS_1459PP_UVED.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathFromFTS_1459PP_UVED.TabIndex = 168
        Me.btnFindPathFromFTS_1459PP_UVED.Text = "..."
        Me.Label79.Location = New System.Drawing.Point(8, 91)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(300, 16)
        Me.Label79.TabIndex = 169
        Me.Label79.Text = "FTS 1459PP: архивные файлы квитанций"
        Me.tbPathToFTS_1459PP_ARJ_KVIT.Location = New System.Drawing.Point(312, 88)
        Me.tbPathToFTS_1459PP_ARJ_KVIT.Name = "tbPathToFTS_1459PP_ARJ_KVIT"
        Me.tbPathToFTS_1459PP_ARJ_KVIT.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToFTS_1459PP_ARJ_KVIT.TabIndex = 170
        Me.btnFindPathToFTS_1459PP_ARJ_KVIT.Location = New System.Drawing.Point(726, 87)
        Me.btnFindPathToFTS_1459PP_ARJ_KVIT.Name = "btnFindPathToFTS_1459PP_ARJ_KVIT"
        Me.btnFindPathToFTS_1459PP_ARJ_KVIT.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToFTS_1459PP_ARJ_KVIT.TabIndex = 171
        Me.btnFindPathToFTS_1459PP_ARJ_KVIT.Text = "..."
        Me.Label80.Location = New System.Drawing.Point(8, 117)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(300, 16)
        Me.Label80.TabIndex = 172
        Me.Label80.Text = "FTS 1459PP: квитанции для шифрования"
        Me.tbPathToFTS_1459PP_KVIT_Secret.Location = New System.Drawing.Point(312, 114)
        Me.tbPathToFTS_1459PP_KVIT_Secret.Name = "tbPathToFTS_1459PP_KVIT_Secret"
        Me.tbPathToFTS_1459PP_KVIT_Secret.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToFTS_1459PP_KVIT_Secret.TabIndex = 173
        Me.btnFindPathToFTS_1459PP_KVIT_Secret.Location = New System.Drawing.Point(726, 113)
        Me.btnFindPathToFTS_1459PP_KVIT_Secret.Name = "btnFindPathToFTS_1459PP_KVIT_Secret"
        Me.btnFindPathToFTS_1459PP_KVIT_Secret.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToFTS_1459PP_KVIT_Secret.TabIndex = 174
        Me.btnFindPathToFTS_1459PP_KVIT_Secret.Text = "..."
        Me.Label44.Location = New System.Drawing.Point(8, 143)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(300, 16)
        Me.Label44.TabIndex = 175
        Me.Label44.Text = "Входящие FTS 1459PP: архивные файлы сообщений"
        Me.tbPathFromFTS_1459PP_ARJ_EM.Location = New System.Drawing.Point(312, 140)
        Me.tbPathFromFTS_1459PP_ARJ_EM.Name = "tbPathFromFTS_1459PP_ARJ_EM"
        Me.tbPathFromFTS_1459PP_ARJ_EM.Size = New System.Drawing.Size(410, 20)
        Me.tbPathFromFTS_1459PP_ARJ_EM.TabIndex = 176
        Me.btnFindPathFromFTS_1459PP_ARJ_EM.Location = New System.Drawing.Point(726, 139)
        Me.btnFindPathFromFTS_1459PP_ARJ_EM.Name = "btnFindPathFromFTS_1459PP_ARJ_EM"
        Me.btnFindPathFromFTS_1459PP_ARJ_EM.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathFromFTS_1459PP_ARJ_EM.TabIndex = 177
        Me.btnFindPathFromFTS_1459PP_ARJ_EM.Text = "..."
        Me.Label52.Location = New System.Drawing.Point(8, 169)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(300, 16)
        Me.Label52.TabIndex = 178
        Me.Label52.Text = "FNS211PR: архивные файлы"
        Me.tbPathToFNS211PR_ARJ.Location = New System.Drawing.Point(312, 166)
        Me.tbPathToFNS211PR_ARJ.Name = "tbPathToFNS211PR_ARJ"
        Me.tbPathToFNS211PR_ARJ.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToFNS211PR_ARJ.TabIndex = 179
        Me.btnFindPathToFNS211PR_ARJ.Location = New System.Drawing.Point(726, 165)
        Me.btnFindPathToFNS211PR_ARJ.Name = "btnFindPathToFNS211PR_ARJ"
        Me.btnFindPathToFNS211PR_ARJ.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToFNS211PR_ARJ.TabIndex = 180
        Me.btnFindPathToFNS211PR_ARJ.Text = "..."
        Me.Label53.Location = New System.Drawing.Point(8, 195)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(300, 16)
        Me.Label53.TabIndex = 181
        Me.Label53.Text = "FNS211PR: файлы для шифрования"
        Me.tbPathToFNS211PR_KA_Secret.Location = New System.Drawing.Point(312, 192)
        Me.tbPathToFNS211PR_KA_Secret.Name = "tbPathToFNS211PR_KA_Secret"
        Me.tbPathToFNS211PR_KA_Secret.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToFNS211PR_KA_Secret.TabIndex = 182
        Me.btnFindPathToFNS211PR_KA_Secret.Location = New System.Drawing.Point(726, 191)
        Me.btnFindPathToFNS211PR_KA_Secret.Name = "btnFindPathToFNS211PR_KA_Secret"
        Me.btnFindPathToFNS211PR_KA_Secret.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToFNS211PR_KA_Secret.TabIndex = 183
        Me.btnFindPathToFNS211PR_KA_Secret.Text = "..."
        Me.Label58.Location = New System.Drawing.Point(8, 221)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(300, 16)
        Me.Label58.TabIndex = 184
        Me.Label58.Text = "FNS211PR"
        Me.tbPathToFNS211PR.Location = New System.Drawing.Point(312, 218)
        Me.tbPathToFNS211PR.Name = "tbPathToFNS211PR"
        Me.tbPathToFNS211PR.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToFNS211PR.TabIndex = 185
        Me.btnFindPathToFNS211PR.Location = New System.Drawing.Point(726, 217)
        Me.btnFindPathToFNS211PR.Name = "btnFindPathToFNS211PR"
        Me.btnFindPathToFNS211PR.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToFNS211PR.TabIndex = 186
        Me.btnFindPathToFNS211PR.Text = "..."
        Me.Label59.Location = New System.Drawing.Point(8, 247)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(300, 16)
        Me.Label59.TabIndex = 187
        Me.Label59.Text = "Входящие FNS211PR"
        Me.tbPathFromFNS211PR.Location = New System.Drawing.Point(312, 244)
        Me.tbPathFromFNS211PR.Name = "tbPathFromFNS211PR"
        Me.tbPathFromFNS211PR.Size = New System.Drawing.Size(410, 20)
        Me.tbPathFromFNS211PR.TabIndex = 188
        Me.btnFindPathFromFNS211PR.Location = New System.Drawing.Point(726, 243)
        Me.btnFindPathFromFNS211PR.Name = "btnFindPathFromFNS211PR"
        Me.btnFindPathFromFNS211PR.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathFromFNS211PR.TabIndex = 189
        Me.btnFindPathFromFNS211PR.Text = "..."
        Me.Label71.Location = New System.Drawing.Point(8, 273)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(300, 16)
        Me.Label71.TabIndex = 190
        Me.Label71.Text = "Входящие FTS 347PP: архивные файлы сообщений"
        Me.tbPathFromFTS_347PP_ARJ_EM.Location = New System.Drawing.Point(312, 270)
        Me.tbPathFromFTS_347PP_ARJ_EM.Name = "tbPathFromFTS_347PP_ARJ_EM"
        Me.tbPathFromFTS_347PP_ARJ_EM.Size = New System.Drawing.Size(410, 20)
        Me.tbPathFromFTS_347PP_ARJ_EM.TabIndex = 191
        Me.btnFindPathFromFTS_347PP_ARJ_EM.Location = New System.Drawing.Point(726, 269)
        Me.btnFindPathFromFTS_347PP_ARJ_EM.Name = "btnFindPathFromFTS_347PP_ARJ_EM"
        Me.btnFindPathFromFTS_347PP_ARJ_EM.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathFromFTS_347PP_ARJ_EM.TabIndex = 192
        Me.btnFindPathFromFTS_347PP_ARJ_EM.Text = "..."
        Me.Label54.Location = New System.Drawing.Point(8, 299)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(300, 16)
        Me.Label54.TabIndex = 193
        Me.Label54.Text = "FTS 347PP: квитанции для шифрования"
        Me.tbPathToFTS_347PP_KVIT_Secret.Location = New System.Drawing.Point(312, 296)
        Me.tbPathToFTS_347PP_KVIT_Secret.Name = "tbPathToFTS_347PP_KVIT_Secret"
        Me.tbPathToFTS_347PP_KVIT_Secret.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToFTS_347PP_KVIT_Secret.TabIndex = 194
        Me.btnFindPathToFTS_347PP_KVIT_Secret.Location = New System.Drawing.Point(726, 295)
        Me.btnFindPathToFTS_347PP_KVIT_Secret.Name = "btnFindPathToFTS_347PP_KVIT_Secret"
        Me.btnFindPathToFTS_347PP_KVIT_Secret.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToFTS_347PP_KVIT_Secret.TabIndex = 195
        Me.btnFindPathToFTS_347PP_KVIT_Secret.Text = "..."
        Me.Label55.Location = New System.Drawing.Point(8, 325)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(300, 16)
        Me.Label55.TabIndex = 196
        Me.Label55.Text = "Входящие FTS 347PP: уведомления"
        Me.tbPathFromFTS_347PP_UVED.Location = New System.Drawing.Point(312, 322)
        Me.tbPathFromFTS_347PP_UVED.Name = "tbPathFromFTS_347PP_UVED"
        Me.tbPathFromFTS_347PP_UVED.Size = New System.Drawing.Size(410, 20)
        Me.tbPathFromFTS_347PP_UVED.TabIndex = 197
        Me.btnFindPathFromFTS_347PP_UVED.Location = New System.Drawing.Point(726, 321)
        Me.btnFindPathFromFTS_347PP_UVED.Name = "btnFindPathFromFTS_347PP_UVED"
        Me.btnFindPathFromFTS_347PP_UVED.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathFromFTS_347PP_UVED.TabIndex = 198
        Me.btnFindPathFromFTS_347PP_UVED.Text = "..."
        Me.Label56.Location = New System.Drawing.Point(8, 351)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(300, 16)
        Me.Label56.TabIndex = 199
        Me.Label56.Text = "FTS 347PP: архивные файлы квитанций"
        Me.tbPathToFTS_347PP_ARJ_KVIT.Location = New System.Drawing.Point(312, 348)
        Me.tbPathToFTS_347PP_ARJ_KVIT.Name = "tbPathToFTS_347PP_ARJ_KVIT"
        Me.tbPathToFTS_347PP_ARJ_KVIT.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToFTS_347PP_ARJ_KVIT.TabIndex = 200
        Me.btnFindPathToFTS_347PP_ARJ_KVIT.Location = New System.Drawing.Point(726, 347)
        Me.btnFindPathToFTS_347PP_ARJ_KVIT.Name = "btnFindPathToFTS_347PP_ARJ_KVIT"
        Me.btnFindPathToFTS_347PP_ARJ_KVIT.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToFTS_347PP_ARJ_KVIT.TabIndex = 201
        Me.btnFindPathToFTS_347PP_ARJ_KVIT.Text = "..."
        Me.Label57.Location = New System.Drawing.Point(8, 377)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(300, 16)
        Me.Label57.TabIndex = 202
        Me.Label57.Text = "FTS 347PP: квитанции"
        Me.tbPathToFTS_347PP_KVIT.Location = New System.Drawing.Point(312, 374)
        Me.tbPathToFTS_347PP_KVIT.Name = "tbPathToFTS_347PP_KVIT"
        Me.tbPathToFTS_347PP_KVIT.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToFTS_347PP_KVIT.TabIndex = 203
        Me.btnFindPathToFTS_347PP_KVIT.Location = New System.Drawing.Point(726, 373)
        Me.btnFindPathToFTS_347PP_KVIT.Name = "btnFindPathToFTS_347PP_KVIT"
        Me.btnFindPathToFTS_347PP_KVIT.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToFTS_347PP_KVIT.TabIndex = 204
        Me.btnFindPathToFTS_347PP_KVIT.Text = "..."
        Me.Label64.Location = New System.Drawing.Point(8, 403)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(300, 16)
        Me.Label64.TabIndex = 205
        Me.Label64.Text = "Входящие FTS 347PP: электронные сообщения"
        Me.tbPathFromFTS_347PP_EM.Location = New System.Drawing.Point(312, 400)
        Me.tbPathFromFTS_347PP_EM.Name = "tbPathFromFTS_347PP_EM"
        Me.tbPathFromFTS_347PP_EM.Size = New System.Drawing.Size(410, 20)
        Me.tbPathFromFTS_347PP_EM.TabIndex = 206
        Me.btnFindPathFromFTS_347PP_EM.Location = New System.Drawing.Point(726, 399)
        Me.btnFindPathFromFTS_347PP_EM.Name = "btnFindPathFromFTS_347PP_EM"
        Me.btnFindPathFromFTS_347PP_EM.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathFromFTS_347PP_EM.TabIndex = 207
        Me.btnFindPathFromFTS_347PP_EM.Text = "..."
        '
        'tabDirCLIENT
        '
        Me.tabDirCLIENT.AutoScroll = True
        Me.tabDirCLIENT.Controls.Add(Me.Label66)
        Me.tabDirCLIENT.Controls.Add(Me.tbPathToSELNEZO)
        Me.tabDirCLIENT.Controls.Add(Me.btnFindPathToSELNEZO)
        Me.tabDirCLIENT.Controls.Add(Me.Label68)
        Me.tabDirCLIENT.Controls.Add(Me.tbPathFromSELNEZO)
        Me.tabDirCLIENT.Controls.Add(Me.btnFindPathFromSELNEZO)
        Me.tabDirCLIENT.Controls.Add(Me.Label19)
        Me.tabDirCLIENT.Controls.Add(Me.tbPathTemplate)
        Me.tabDirCLIENT.Controls.Add(Me.btnFindPathTemplate)
        Me.tabDirCLIENT.Controls.Add(Me.Label20)
        Me.tabDirCLIENT.Controls.Add(Me.tbPathLetters)
        Me.tabDirCLIENT.Controls.Add(Me.btnFindPathLetters)
        Me.tabDirCLIENT.Location = New System.Drawing.Point(4, 22)
        Me.tabDirCLIENT.Name = "tabDirCLIENT"
        Me.tabDirCLIENT.Size = New System.Drawing.Size(768, 534)
        Me.tabDirCLIENT.TabIndex = 6
        Me.tabDirCLIENT.Text = "Клиенты"
        Me.Label66.Location = New System.Drawing.Point(8, 13)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(300, 16)
        Me.Label66.TabIndex = 208
        Me.Label66.Text = "SELNEZO"
        Me.tbPathToSELNEZO.Location = New System.Drawing.Point(312, 10)
        Me.tbPathToSELNEZO.Name = "tbPathToSELNEZO"
        Me.tbPathToSELNEZO.Size = New System.Drawing.Size(410, 20)
        Me.tbPathToSELNEZO.TabIndex = 209
        Me.btnFindPathToSELNEZO.Location = New System.Drawing.Point(726, 9)
        Me.btnFindPathToSELNEZO.Name = "btnFindPathToSELNEZO"
        Me.btnFindPathToSELNEZO.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathToSELNEZO.TabIndex = 210
        Me.btnFindPathToSELNEZO.Text = "..."
        Me.Label68.Location = New System.Drawing.Point(8, 39)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(300, 16)
        Me.Label68.TabIndex = 211
        Me.Label68.Text = "Входящие SELNEZO"
        Me.tbPathFromSELNEZO.Location = New System.Drawing.Point(312, 36)
        Me.tbPathFromSELNEZO.Name = "tbPathFromSELNEZO"
        Me.tbPathFromSELNEZO.Size = New System.Drawing.Size(410, 20)
        Me.tbPathFromSELNEZO.TabIndex = 212
        Me.btnFindPathFromSELNEZO.Location = New System.Drawing.Point(726, 35)
        Me.btnFindPathFromSELNEZO.Name = "btnFindPathFromSELNEZO"
        Me.btnFindPathFromSELNEZO.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathFromSELNEZO.TabIndex = 213
        Me.btnFindPathFromSELNEZO.Text = "..."
        Me.Label19.Location = New System.Drawing.Point(8, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(300, 16)
        Me.Label19.TabIndex = 214
        Me.Label19.Text = "Шаблоны"
        Me.tbPathTemplate.Location = New System.Drawing.Point(312, 62)
        Me.tbPathTemplate.Name = "tbPathTemplate"
        Me.tbPathTemplate.Size = New System.Drawing.Size(410, 20)
        Me.tbPathTemplate.TabIndex = 215
        Me.btnFindPathTemplate.Location = New System.Drawing.Point(726, 61)
        Me.btnFindPathTemplate.Name = "btnFindPathTemplate"
        Me.btnFindPathTemplate.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathTemplate.TabIndex = 216
        Me.btnFindPathTemplate.Text = "..."
        Me.Label20.Location = New System.Drawing.Point(8, 91)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(300, 16)
        Me.Label20.TabIndex = 217
        Me.Label20.Text = "Письма"
        Me.tbPathLetters.Location = New System.Drawing.Point(312, 88)
        Me.tbPathLetters.Name = "tbPathLetters"
        Me.tbPathLetters.Size = New System.Drawing.Size(410, 20)
        Me.tbPathLetters.TabIndex = 218
        Me.btnFindPathLetters.Location = New System.Drawing.Point(726, 87)
        Me.btnFindPathLetters.Name = "btnFindPathLetters"
        Me.btnFindPathLetters.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathLetters.TabIndex = 219
        Me.btnFindPathLetters.Text = "..."
        '
        'TabDirOther
        '
        Me.TabDirOther.AutoScroll = True
        Me.TabDirOther.Controls.Add(Me.Label1)
        Me.TabDirOther.Controls.Add(Me.tbPathProtokol)
        Me.TabDirOther.Controls.Add(Me.btnFindPathProtokol)
        Me.TabDirOther.Controls.Add(Me.Label2)
        Me.TabDirOther.Controls.Add(Me.tbPathTemp)
        Me.TabDirOther.Controls.Add(Me.btnFindPathTemp)
        Me.TabDirOther.Controls.Add(Me.tbPathQuery)
        Me.TabDirOther.Controls.Add(Me.btnFindPathQuery)
        Me.TabDirOther.Location = New System.Drawing.Point(4, 22)
        Me.TabDirOther.Name = "TabDirOther"
        Me.TabDirOther.Size = New System.Drawing.Size(768, 534)
        Me.TabDirOther.TabIndex = 7
        Me.TabDirOther.Text = "Прочие"
        Me.Label1.Location = New System.Drawing.Point(8, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 16)
        Me.Label1.TabIndex = 220
        Me.Label1.Text = "Протоколы"
        Me.tbPathProtokol.Location = New System.Drawing.Point(312, 10)
        Me.tbPathProtokol.Name = "tbPathProtokol"
        Me.tbPathProtokol.Size = New System.Drawing.Size(410, 20)
        Me.tbPathProtokol.TabIndex = 221
        Me.btnFindPathProtokol.Location = New System.Drawing.Point(726, 9)
        Me.btnFindPathProtokol.Name = "btnFindPathProtokol"
        Me.btnFindPathProtokol.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathProtokol.TabIndex = 222
        Me.btnFindPathProtokol.Text = "..."
        Me.Label2.Location = New System.Drawing.Point(8, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(300, 16)
        Me.Label2.TabIndex = 223
        Me.Label2.Text = "Временные файлы"
        Me.tbPathTemp.Location = New System.Drawing.Point(312, 36)
        Me.tbPathTemp.Name = "tbPathTemp"
        Me.tbPathTemp.Size = New System.Drawing.Size(410, 20)
        Me.tbPathTemp.TabIndex = 224
        Me.btnFindPathTemp.Location = New System.Drawing.Point(726, 35)
        Me.btnFindPathTemp.Name = "btnFindPathTemp"
        Me.btnFindPathTemp.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathTemp.TabIndex = 225
        Me.btnFindPathTemp.Text = "..."
        Me.tbPathQuery.Location = New System.Drawing.Point(312, 62)
        Me.tbPathQuery.Name = "tbPathQuery"
        Me.tbPathQuery.Size = New System.Drawing.Size(410, 20)
        Me.tbPathQuery.TabIndex = 226
        Me.btnFindPathQuery.Location = New System.Drawing.Point(726, 61)
        Me.btnFindPathQuery.Name = "btnFindPathQuery"
        Me.btnFindPathQuery.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathQuery.TabIndex = 227
        Me.btnFindPathQuery.Text = "..."
        '
        'btnSavePathDir
        '
        Me.btnSavePathDir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSavePathDir.Location = New System.Drawing.Point(440, 576)
        Me.btnSavePathDir.Name = "btnSavePathDir"
        Me.btnSavePathDir.Size = New System.Drawing.Size(100, 23)
        Me.btnSavePathDir.TabIndex = 228
        Me.btnSavePathDir.Text = "Сохранить"
        '
        'btnSavePathDirAllBanks
        '
        Me.btnSavePathDirAllBanks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSavePathDirAllBanks.Location = New System.Drawing.Point(556, 576)
        Me.btnSavePathDirAllBanks.Name = "btnSavePathDirAllBanks"
        Me.btnSavePathDirAllBanks.Size = New System.Drawing.Size(124, 23)
        Me.btnSavePathDirAllBanks.TabIndex = 229
        Me.btnSavePathDirAllBanks.Text = "Сохранить для всех"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(684, 576)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(100, 23)
        Me.btnExit.TabIndex = 230
        Me.btnExit.Text = "Выход"
        '
        'FrmTunerDir
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(792, 608)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSavePathDirAllBanks)
        Me.Controls.Add(Me.btnSavePathDir)
        Me.Controls.Add(Me.tabTuner)
        Me.MinimizeBox = False
        Me.Name = "FrmTunerDir"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настройка рабочих каталогов"
        Me.tab4512U.ResumeLayout(False)
        Me.tab4512U.PerformLayout()
        Me.tab4498U.ResumeLayout(False)
        Me.tab4498U.PerformLayout()
        Me.tab172U.ResumeLayout(False)
        Me.tab172U.PerformLayout()
        Me.tab788P.ResumeLayout(False)
        Me.tab788P.PerformLayout()
        Me.tabDirCB.ResumeLayout(False)
        Me.tabDirCB.PerformLayout()
        Me.tabDirFTC_FNS.ResumeLayout(False)
        Me.tabDirFTC_FNS.PerformLayout()
        Me.tabDirCLIENT.ResumeLayout(False)
        Me.tabDirCLIENT.PerformLayout()
        Me.TabDirOther.ResumeLayout(False)
        Me.TabDirOther.PerformLayout()
        Me.tabTuner.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

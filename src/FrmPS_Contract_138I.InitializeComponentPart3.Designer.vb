Partial Public Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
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
        TabVBK.Size = New System.Drawing.Size(829, 362)
        TabVBK.TabIndex = 11
        TabVBK.Text = "Информация для ВБК"
        TabVBK.ToolTipText = "Информация для ВБК"
        '
        'PnlBVK
        '
        Me.PnlBVK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlBVK.Controls.Add(Me.mchkF1_VBK_R7_2_2_DAYS)
        Me.PnlBVK.Controls.Add(Me.Label51)
        Me.PnlBVK.Controls.Add(Me.chkF1_VBK_R7_2_1_PRIZ)
        Me.PnlBVK.Controls.Add(Me.Label53)
        Me.PnlBVK.Controls.Add(Me.tbDEND)
        Me.PnlBVK.Controls.Add(Me.tbSUM_RAZR)
        Me.PnlBVK.Controls.Add(Me.tbD_RAZR)
        Me.PnlBVK.Controls.Add(Me.tbN_RAZR)
        Me.PnlBVK.Controls.Add(Me.tbNameVALKRazr)
        Me.PnlBVK.Controls.Add(Me.tbVALKRazr)
        Me.PnlBVK.Controls.Add(Me.Label44)
        Me.PnlBVK.Controls.Add(Me.Label43)
        Me.PnlBVK.Controls.Add(Me.Label42)
        Me.PnlBVK.Controls.Add(Me.Label41)
        Me.PnlBVK.Controls.Add(Me.Label75)
        Me.PnlBVK.Controls.Add(Me.Label67)
        Me.PnlBVK.Controls.Add(Me.Label49)
        Me.PnlBVK.Location = New System.Drawing.Point(-1, 7)
        Me.PnlBVK.Name = "PnlBVK"
        Me.PnlBVK.Size = New System.Drawing.Size(825, 268)
        Me.PnlBVK.TabIndex = 38
        '
        'mchkF1_VBK_R7_2_2_DAYS
        '
        Me.mchkF1_VBK_R7_2_2_DAYS.Location = New System.Drawing.Point(251, 234)
        Me.mchkF1_VBK_R7_2_2_DAYS.Mask = "00000"
        Me.mchkF1_VBK_R7_2_2_DAYS.Name = "mchkF1_VBK_R7_2_2_DAYS"
        Me.mchkF1_VBK_R7_2_2_DAYS.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mchkF1_VBK_R7_2_2_DAYS.Size = New System.Drawing.Size(46, 20)
        Me.mchkF1_VBK_R7_2_2_DAYS.TabIndex = 32
        Me.mchkF1_VBK_R7_2_2_DAYS.ValidatingType = GetType(Integer)
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Silver
        Me.Label51.Location = New System.Drawing.Point(10, 234)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(237, 20)
        Me.Label51.TabIndex = 31
        Me.Label51.Text = "Периодичность платежей, в днях"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkF1_VBK_R7_2_1_PRIZ
        '
        Me.chkF1_VBK_R7_2_1_PRIZ.AutoSize = True
        Me.chkF1_VBK_R7_2_1_PRIZ.BackColor = System.Drawing.Color.Silver
        Me.chkF1_VBK_R7_2_1_PRIZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkF1_VBK_R7_2_1_PRIZ.Location = New System.Drawing.Point(10, 212)
        Me.chkF1_VBK_R7_2_1_PRIZ.Name = "chkF1_VBK_R7_2_1_PRIZ"
        Me.chkF1_VBK_R7_2_1_PRIZ.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkF1_VBK_R7_2_1_PRIZ.Size = New System.Drawing.Size(541, 17)
        Me.chkF1_VBK_R7_2_1_PRIZ.TabIndex = 30
        Me.chkF1_VBK_R7_2_1_PRIZ.Text = "Признак оформления ПС по контракту, указанному в пункте 9.5 Инструкции № 138-И"
        Me.chkF1_VBK_R7_2_1_PRIZ.UseVisualStyleBackColor = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(7, 194)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(170, 13)
        Me.Label53.TabIndex = 33
        Me.Label53.Text = "7.2. Особые условия контракта:"
        '
        'tbDEND
        '
        Me.tbDEND.Location = New System.Drawing.Point(251, 157)
        Me.tbDEND.MaxLength = 10
        Me.tbDEND.Name = "tbDEND"
        Me.tbDEND.Size = New System.Drawing.Size(145, 20)
        Me.tbDEND.TabIndex = 28
        '
        'tbSUM_RAZR
        '
        Me.tbSUM_RAZR.Location = New System.Drawing.Point(251, 132)
        Me.tbSUM_RAZR.MaxLength = 20
        Me.tbSUM_RAZR.Name = "tbSUM_RAZR"
        Me.tbSUM_RAZR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUM_RAZR.Size = New System.Drawing.Size(144, 20)
        Me.tbSUM_RAZR.TabIndex = 27
        '
        'tbD_RAZR
        '
        Me.tbD_RAZR.Location = New System.Drawing.Point(251, 107)
        Me.tbD_RAZR.MaxLength = 10
        Me.tbD_RAZR.Name = "tbD_RAZR"
        Me.tbD_RAZR.Size = New System.Drawing.Size(144, 20)
        Me.tbD_RAZR.TabIndex = 26
        '
        'tbN_RAZR
        '
        Me.tbN_RAZR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_RAZR.Location = New System.Drawing.Point(251, 82)
        Me.tbN_RAZR.MaxLength = 100
        Me.tbN_RAZR.Name = "tbN_RAZR"
        Me.tbN_RAZR.Size = New System.Drawing.Size(566, 20)
        Me.tbN_RAZR.TabIndex = 24
        '
        'tbNameVALKRazr
        '
        Me.tbNameVALKRazr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameVALKRazr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNameVALKRazr.Location = New System.Drawing.Point(308, 57)
        Me.tbNameVALKRazr.Name = "tbNameVALKRazr"
        Me.tbNameVALKRazr.ReadOnly = True
        Me.tbNameVALKRazr.Size = New System.Drawing.Size(509, 20)
        Me.tbNameVALKRazr.TabIndex = 37
        Me.tbNameVALKRazr.TabStop = False
        '
        'tbVALKRazr
        '
        Me.tbVALKRazr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbVALKRazr.Location = New System.Drawing.Point(251, 57)
        Me.tbVALKRazr.MaxLength = 3
        Me.tbVALKRazr.Name = "tbVALKRazr"
        Me.tbVALKRazr.Size = New System.Drawing.Size(51, 20)
        Me.tbVALKRazr.TabIndex = 20
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Silver
        Me.Label44.Location = New System.Drawing.Point(10, 157)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(237, 20)
        Me.Label44.TabIndex = 23
        Me.Label44.Text = "Срок окончания действия разрешения"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.Location = New System.Drawing.Point(10, 132)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(237, 20)
        Me.Label43.TabIndex = 22
        Me.Label43.Text = "Сумма в валюте контракта"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.Location = New System.Drawing.Point(10, 107)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(237, 20)
        Me.Label42.TabIndex = 21
        Me.Label42.Text = "Дата выдачи разрешения"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.Location = New System.Drawing.Point(10, 82)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(237, 20)
        Me.Label41.TabIndex = 20
        Me.Label41.Text = "Номер разрешения"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Silver
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label75.Location = New System.Drawing.Point(10, 57)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(237, 20)
        Me.Label75.TabIndex = 35
        Me.Label75.Text = "Код валюты цены "
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label67.Location = New System.Drawing.Point(7, 39)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(154, 13)
        Me.Label67.TabIndex = 34
        Me.Label67.Text = "7.1. Сведения о разрешении:"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(126, 9)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(480, 16)
        Me.Label49.TabIndex = 25
        Me.Label49.Text = "Справочная информация для ведомости банковского контроля"
        '
        'TabPodpisi
        '
        Me.TabPodpisi.AutoScroll = True
        Me.TabPodpisi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPodpisi.Controls.Add(Me.GroupBox8)
        Me.TabPodpisi.Controls.Add(Me.GroupBox7)
        Me.TabPodpisi.Controls.Add(Me.GroupBox6)
        Me.TabPodpisi.Controls.Add(Me.GroupBox5)
        Me.TabPodpisi.Location = New System.Drawing.Point(4, 85)
        Me.TabPodpisi.Name = "TabPodpisi"
        Me.TabPodpisi.Size = New System.Drawing.Size(829, 362)
        Me.TabPodpisi.TabIndex = 6
        Me.TabPodpisi.Text = "Подписи уполномоченных лиц и особые отметки банка"
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.tbPRIM)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(8, 286)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(811, 41)
        Me.GroupBox8.TabIndex = 21
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Особые отметки банка"
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Location = New System.Drawing.Point(8, 16)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(795, 20)
        Me.tbPRIM.TabIndex = 22
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.cmbFIOUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.tbDatePodpisiR2)
        Me.GroupBox7.Controls.Add(Me.tbDOLUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(8, 194)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(811, 87)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Уполномоченное лицо резидента, наделенное правом второй подписи"
        '
        'cmbFIOUpolnomR2
        '
        Me.cmbFIOUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomR2.Location = New System.Drawing.Point(104, 39)
        Me.cmbFIOUpolnomR2.MaxLength = 100
        Me.cmbFIOUpolnomR2.Name = "cmbFIOUpolnomR2"
        Me.cmbFIOUpolnomR2.Size = New System.Drawing.Size(698, 21)
        Me.cmbFIOUpolnomR2.TabIndex = 7
        '
        'tbDatePodpisiR2
        '
        Me.tbDatePodpisiR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDatePodpisiR2.Location = New System.Drawing.Point(104, 62)
        Me.tbDatePodpisiR2.MaxLength = 10
        Me.tbDatePodpisiR2.Name = "tbDatePodpisiR2"
        Me.tbDatePodpisiR2.Size = New System.Drawing.Size(121, 20)
        Me.tbDatePodpisiR2.TabIndex = 8
        '
        'tbDOLUpolnomR2
        '
        Me.tbDOLUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomR2.Location = New System.Drawing.Point(104, 17)
        Me.tbDOLUpolnomR2.MaxLength = 100
        Me.tbDOLUpolnomR2.Name = "tbDOLUpolnomR2"
        Me.tbDOLUpolnomR2.Size = New System.Drawing.Size(698, 20)
        Me.tbDOLUpolnomR2.TabIndex = 6
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 62)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 20)
        Me.Label34.TabIndex = 4
        Me.Label34.Text = "Дата"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Silver
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(8, 17)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(88, 20)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "Должность"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Silver
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(8, 39)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 21)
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
        Me.GroupBox6.Controls.Add(Me.tbDatePodpisiR1)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 102)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(811, 87)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Уполномоченное лицо резидента, наделенное правом первой подписи"
        '
        'tbDOLUpolnomR1
        '
        Me.tbDOLUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.tbDOLUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomR1.Location = New System.Drawing.Point(104, 17)
        Me.tbDOLUpolnomR1.Name = "tbDOLUpolnomR1"
        Me.tbDOLUpolnomR1.Size = New System.Drawing.Size(698, 20)
        Me.tbDOLUpolnomR1.TabIndex = 3
        '
        'cmbFIOUpolnomR1
        '
        Me.cmbFIOUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomR1.Location = New System.Drawing.Point(104, 39)
        Me.cmbFIOUpolnomR1.MaxLength = 100
        Me.cmbFIOUpolnomR1.Name = "cmbFIOUpolnomR1"
        Me.cmbFIOUpolnomR1.Size = New System.Drawing.Size(698, 21)
        Me.cmbFIOUpolnomR1.TabIndex = 4
        '
        'tbDatePodpisiR1
        '
        Me.tbDatePodpisiR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDatePodpisiR1.Location = New System.Drawing.Point(104, 62)
        Me.tbDatePodpisiR1.MaxLength = 10
        Me.tbDatePodpisiR1.Name = "tbDatePodpisiR1"
        Me.tbDatePodpisiR1.Size = New System.Drawing.Size(121, 20)
        Me.tbDatePodpisiR1.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Silver
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(8, 62)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(88, 20)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "Дата"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Silver
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 39)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 21)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Ф.И.О."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 20)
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
        Me.GroupBox5.Controls.Add(Me.tbDatePodpisiB)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 10)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(811, 87)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Уполномоченное лицо банка"
        '
        'tbDOLUpolnomB
        '
        Me.tbDOLUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.tbDOLUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomB.Location = New System.Drawing.Point(104, 17)
        Me.tbDOLUpolnomB.Name = "tbDOLUpolnomB"
        Me.tbDOLUpolnomB.Size = New System.Drawing.Size(698, 20)
        Me.tbDOLUpolnomB.TabIndex = 0
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(104, 39)
        Me.cmbFIOUpolnomB.MaxLength = 100
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(698, 21)
        Me.cmbFIOUpolnomB.TabIndex = 1
        '
        'tbDatePodpisiB
        '
        Me.tbDatePodpisiB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDatePodpisiB.Location = New System.Drawing.Point(104, 62)
        Me.tbDatePodpisiB.MaxLength = 10
        Me.tbDatePodpisiB.Name = "tbDatePodpisiB"
        Me.tbDatePodpisiB.Size = New System.Drawing.Size(121, 20)
        Me.tbDatePodpisiB.TabIndex = 2
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Silver
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(8, 62)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(88, 20)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Дата"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Silver
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 39)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 21)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Ф.И.О."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Silver
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 17)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 20)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Должность"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabOplata_VBK
        '
        Me.TabOplata_VBK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOplata_VBK.Controls.Add(Me.btnDeleteOplataVBK)
        Me.TabOplata_VBK.Controls.Add(Me.btnEditOplataVBK)
        Me.TabOplata_VBK.Controls.Add(Me.btnAddOplataVBK)
        Me.TabOplata_VBK.Controls.Add(Me.gridOplata_VBK)
        Me.TabOplata_VBK.Location = New System.Drawing.Point(4, 85)
        Me.TabOplata_VBK.Name = "TabOplata_VBK"
        Me.TabOplata_VBK.Size = New System.Drawing.Size(829, 362)
        Me.TabOplata_VBK.TabIndex = 12
        Me.TabOplata_VBK.Text = "Платежи в других банках"
        '
        'btnDeleteOplataVBK
        '
        Me.btnDeleteOplataVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteOplataVBK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteOplataVBK.Enabled = False
        Me.btnDeleteOplataVBK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteOplataVBK.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDeleteOplataVBK.Location = New System.Drawing.Point(788, 68)
        Me.btnDeleteOplataVBK.Name = "btnDeleteOplataVBK"
        Me.btnDeleteOplataVBK.Size = New System.Drawing.Size(32, 23)
        Me.btnDeleteOplataVBK.TabIndex = 48
        Me.btnDeleteOplataVBK.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnDeleteOplataVBK, "Удалить")
        '
        'btnEditOplataVBK
        '
        Me.btnEditOplataVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditOplataVBK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditOplataVBK.Enabled = False
        Me.btnEditOplataVBK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditOplataVBK.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditOplataVBK.Location = New System.Drawing.Point(788, 39)
        Me.btnEditOplataVBK.Name = "btnEditOplataVBK"
        Me.btnEditOplataVBK.Size = New System.Drawing.Size(32, 23)
        Me.btnEditOplataVBK.TabIndex = 49
        Me.btnEditOplataVBK.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnEditOplataVBK, "Изменить")
        '
        'btnAddOplataVBK
        '
        Me.btnAddOplataVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddOplataVBK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddOplataVBK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddOplataVBK.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddOplataVBK.Location = New System.Drawing.Point(788, 10)
        Me.btnAddOplataVBK.Name = "btnAddOplataVBK"
        Me.btnAddOplataVBK.Size = New System.Drawing.Size(32, 23)
        Me.btnAddOplataVBK.TabIndex = 47
        Me.btnAddOplataVBK.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnAddOplataVBK, "Добавить")
        '
        'gridOplata_VBK
        '
        Me.gridOplata_VBK.AllowUserToAddRows = False
        Me.gridOplata_VBK.AllowUserToDeleteRows = False
        Me.gridOplata_VBK.AllowUserToOrderColumns = True
        Me.gridOplata_VBK.AllowUserToResizeRows = False
        DataGridViewCellStyle67.BackColor = System.Drawing.Color.LightGray
        Me.gridOplata_VBK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle67
        Me.gridOplata_VBK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridOplata_VBK.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle68.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle68.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle68.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle68.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle68.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle68.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridOplata_VBK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle68
        Me.gridOplata_VBK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridOplata_VBK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OPL_VBK_ID, Me.NPP_VBK, Me.D_REFER, Me.DIRECTION, Me.KODOP, Me.KODOP_XML, Me.VALP, Me.SUMP, Me.VALK, Me.SUMK, Me.D_AVANS, Me.D_OZHID, Me.OPLATA_VBK_KODS, Me.KOR, Me.N_KOR, Me.KODS_IN_BANK, Me.TYPE, Me.TYPE_99010, Me.PRIM, Me.OPLATA_VBK_REGNB, Me.REGNB_KOR, Me.DKOR, Me.UNI_ID, Me.D_LOAD, Me.PRIZ_138, Me.PRIZ_FIX})
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle69.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle69.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle69.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle69.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle69.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle69.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridOplata_VBK.DefaultCellStyle = DataGridViewCellStyle69
        Me.gridOplata_VBK.Legend = Nothing
        Me.gridOplata_VBK.Location = New System.Drawing.Point(8, 10)
        Me.gridOplata_VBK.Name = "gridOplata_VBK"
        Me.gridOplata_VBK.ReadOnly = True
        Me.gridOplata_VBK.RowHeadersVisible = False
        Me.gridOplata_VBK.RowHeadersWidth = 35
        Me.gridOplata_VBK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridOplata_VBK.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.gridOplata_VBK.RowTemplate.Height = 19
        Me.gridOplata_VBK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridOplata_VBK.Size = New System.Drawing.Size(774, 347)
        Me.gridOplata_VBK.TabIndex = 0
        '
        'OPL_VBK_ID
        '
        Me.OPL_VBK_ID.AllowUserToSee = False
        Me.OPL_VBK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_VBK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_VBK_ID.DataPropertyName = "OPL_VBK_ID"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_VBK_ID.DefaultCellStyle = DataGridViewCellStyle53
        Me.OPL_VBK_ID.HeaderText = "OPL_VBK_ID"
        Me.OPL_VBK_ID.IsPrimaryKey = True
        Me.OPL_VBK_ID.Name = "OPL_VBK_ID"
        Me.OPL_VBK_ID.ReadOnly = True
        Me.OPL_VBK_ID.Visible = False
        Me.OPL_VBK_ID.Width = 107
        '
        'NPP_VBK
        '
        Me.NPP_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP_VBK.DataPropertyName = "NPP_VBK"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_VBK.DefaultCellStyle = DataGridViewCellStyle54
        Me.NPP_VBK.HeaderText = "№ п/п"
        Me.NPP_VBK.Name = "NPP_VBK"
        Me.NPP_VBK.ReadOnly = True
        Me.NPP_VBK.Width = 63
        '
        'D_REFER
        '
        Me.D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_REFER.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle55.Format = "dd.MM.yyyy"
        DataGridViewCellStyle55.NullValue = Nothing
        Me.D_REFER.DefaultCellStyle = DataGridViewCellStyle55
        Me.D_REFER.HeaderText = "Дата операции"
        Me.D_REFER.Name = "D_REFER"
        Me.D_REFER.ReadOnly = True
        Me.D_REFER.Width = 112
        '
        'DIRECTION
        '
        Me.DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.DefaultCellStyle = DataGridViewCellStyle56
        Me.DIRECTION.HeaderText = "Признак платежа"
        Me.DIRECTION.Name = "DIRECTION"
        Me.DIRECTION.ReadOnly = True
        Me.DIRECTION.Width = 125
        '
        'KODOP
        '
        Me.KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.DefaultCellStyle = DataGridViewCellStyle57
        Me.KODOP.HeaderText = "Код вида валютной операции"
        Me.KODOP.Name = "KODOP"
        Me.KODOP.ReadOnly = True
        Me.KODOP.Width = 138
        '
        'KODOP_XML
        '
        Me.KODOP_XML.AllowUserToSee = False
        Me.KODOP_XML.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KODOP_XML.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODOP_XML.DataPropertyName = "KODOP_XML"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KODOP_XML.DefaultCellStyle = DataGridViewCellStyle58
        Me.KODOP_XML.HeaderText = "KODOP_XML"
        Me.KODOP_XML.Name = "KODOP_XML"
        Me.KODOP_XML.ReadOnly = True
        Me.KODOP_XML.Visible = False
        Me.KODOP_XML.Width = 107
        '
        'VALP
        '
        Me.VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle59
        Me.VALP.HeaderText = "Код валюты платежа"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 98
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numerical
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle60.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle60
        Me.SUMP.HeaderText = "Сумма платежа в валюте платежа"
        Me.SUMP.Name = "SUMP"
        Me.SUMP.ReadOnly = True
        Me.SUMP.Width = 89
        '
        'VALK
        '
        Me.VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle61
        Me.VALK.HeaderText = "Код валюты контракта"
        Me.VALK.Name = "VALK"
        Me.VALK.ReadOnly = True
        Me.VALK.Width = 98
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numerical
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle62.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle62
        Me.SUMK.HeaderText = "Сумма платежа в валюте контракта"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Width = 114
        '
        'D_AVANS
        '
        Me.D_AVANS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_AVANS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_AVANS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_AVANS.DataPropertyName = "D_AVANS"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle63.Format = "dd.MM.yyyy"
        Me.D_AVANS.DefaultCellStyle = DataGridViewCellStyle63
        Me.D_AVANS.HeaderText = "Срок возврата аванса"
        Me.D_AVANS.Name = "D_AVANS"
        Me.D_AVANS.ReadOnly = True
        '
        'D_OZHID
        '
        Me.D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle64.Format = "dd.MM.yyyy"
        DataGridViewCellStyle64.NullValue = Nothing
        Me.D_OZHID.DefaultCellStyle = DataGridViewCellStyle64
        Me.D_OZHID.HeaderText = "Ожидаемый срок"
        Me.D_OZHID.Name = "D_OZHID"
        Me.D_OZHID.ReadOnly = True
        Me.D_OZHID.Width = 123
        '
        'OPLATA_VBK_KODS
        '
        Me.OPLATA_VBK_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_VBK_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPLATA_VBK_KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_VBK_KODS.DefaultCellStyle = DataGridViewCellStyle65
        Me.OPLATA_VBK_KODS.HeaderText = "Код страны банка получателя (отправителя) платежа"
        Me.OPLATA_VBK_KODS.Name = "OPLATA_VBK_KODS"
        Me.OPLATA_VBK_KODS.ReadOnly = True
        Me.OPLATA_VBK_KODS.Width = 154
        '
        'KOR
        '
        Me.KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.DefaultCellStyle = DataGridViewCellStyle66
        Me.KOR.HeaderText = "Признак изменения записи"
        Me.KOR.Name = "KOR"
        Me.KOR.ReadOnly = True
        Me.KOR.Width = 142
        '
        'N_KOR
        '
        Me.N_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KOR.DataPropertyName = "N_KOR"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.DefaultCellStyle = DataGridViewCellStyle14
        Me.N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.N_KOR.Name = "N_KOR"
        Me.N_KOR.ReadOnly = True
        '
        'KODS_IN_BANK
        '
        Me.KODS_IN_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS_IN_BANK.DataPropertyName = "KODS_IN_BANK"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.DefaultCellStyle = DataGridViewCellStyle15
        Me.KODS_IN_BANK.HeaderText = "Код страны банка-нерезидента"
        Me.KODS_IN_BANK.Name = "KODS_IN_BANK"
        Me.KODS_IN_BANK.ReadOnly = True
        Me.KODS_IN_BANK.Width = 200
        '
        'TYPE
        '
        Me.TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE.DataPropertyName = "TYPE"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.DefaultCellStyle = DataGridViewCellStyle16
        Me.TYPE.HeaderText = "Детализация кодов 35010 и 35020"
        Me.TYPE.Name = "TYPE"
        Me.TYPE.ReadOnly = True
        Me.TYPE.Width = 111
        '
        'TYPE_99010
        '
        Me.TYPE_99010.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_99010.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE_99010.DataPropertyName = "TYPE_99010"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_99010.DefaultCellStyle = DataGridViewCellStyle17
        Me.TYPE_99010.HeaderText = "Детализация кода 99010"
        Me.TYPE_99010.Name = "TYPE_99010"
        Me.TYPE_99010.ReadOnly = True
        Me.TYPE_99010.Width = 134
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle18
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 105
        '
        'OPLATA_VBK_REGNB
        '
        Me.OPLATA_VBK_REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_VBK_REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPLATA_VBK_REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_VBK_REGNB.DefaultCellStyle = DataGridViewCellStyle19
        Me.OPLATA_VBK_REGNB.HeaderText = "Регистрационный номер банка, отразившего данные сведения в ВБК"
        Me.OPLATA_VBK_REGNB.Name = "OPLATA_VBK_REGNB"
        Me.OPLATA_VBK_REGNB.ReadOnly = True
        Me.OPLATA_VBK_REGNB.Width = 167
        '
        'REGNB_KOR
        '
        Me.REGNB_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REGNB_KOR.DataPropertyName = "REGNB_KOR"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB_KOR.DefaultCellStyle = DataGridViewCellStyle20
        Me.REGNB_KOR.HeaderText = "Регистрационный номер банка, корректировавшего данные сведения в ВБК"
        Me.REGNB_KOR.Name = "REGNB_KOR"
        Me.REGNB_KOR.ReadOnly = True
        Me.REGNB_KOR.Width = 180
        '
        'DKOR
        '
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.Format = "dd.MM.yyyy"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle21
        Me.DKOR.HeaderText = "Дата создания или последней корректировки записи"
        Me.DKOR.Name = "DKOR"
        Me.DKOR.ReadOnly = True
        Me.DKOR.Width = 138
        '
        'UNI_ID
        '
        Me.UNI_ID.AllowUserToSee = False
        Me.UNI_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UNI_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UNI_ID.DataPropertyName = "UNI_ID"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UNI_ID.DefaultCellStyle = DataGridViewCellStyle22
        Me.UNI_ID.HeaderText = "Уникальный идентификатор для взаимодействия с ВК УВЭД"
        Me.UNI_ID.Name = "UNI_ID"
        Me.UNI_ID.ReadOnly = True
        Me.UNI_ID.Visible = False
        Me.UNI_ID.Width = 209
        '
        'D_LOAD
        '
        Me.D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.Format = "dd.MM.yyyy"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle23
        Me.D_LOAD.HeaderText = "Дата загрузки информации из ВБК"
        Me.D_LOAD.Name = "D_LOAD"
        Me.D_LOAD.ReadOnly = True
        Me.D_LOAD.Width = 117
        '
        'PRIZ_138
        '
        Me.PRIZ_138.AllowUserToSee = False
        Me.PRIZ_138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIZ_138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIZ_138.DefaultCellStyle = DataGridViewCellStyle24
        Me.PRIZ_138.HeaderText = "PRIZ_138"
        Me.PRIZ_138.Name = "PRIZ_138"
        Me.PRIZ_138.ReadOnly = True
        Me.PRIZ_138.Visible = False
        Me.PRIZ_138.Width = 89
        '
        'PRIZ_FIX
        '
        Me.PRIZ_FIX.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_FIX.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_FIX.DataPropertyName = "PRIZ_FIX"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_FIX.DefaultCellStyle = DataGridViewCellStyle25
        Me.PRIZ_FIX.HeaderText = "Признак периодического фиксированного платежа"
        Me.PRIZ_FIX.Name = "PRIZ_FIX"
        Me.PRIZ_FIX.ReadOnly = True
        Me.PRIZ_FIX.Width = 170
        '
        'TabSPR_CONFIRM_VBK
        '
        Me.TabSPR_CONFIRM_VBK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabSPR_CONFIRM_VBK.Controls.Add(Me.btnDeleteSprConfirmVBK)
        Me.TabSPR_CONFIRM_VBK.Controls.Add(Me.btnEditSprConfirmVBK)
        Me.TabSPR_CONFIRM_VBK.Controls.Add(Me.btnAddSprConfirmVBK)
        Me.TabSPR_CONFIRM_VBK.Controls.Add(Me.gridSPR_CONFIRM_VBK)
        Me.TabSPR_CONFIRM_VBK.Location = New System.Drawing.Point(4, 85)
        Me.TabSPR_CONFIRM_VBK.Name = "TabSPR_CONFIRM_VBK"
        Me.TabSPR_CONFIRM_VBK.Size = New System.Drawing.Size(829, 362)
        Me.TabSPR_CONFIRM_VBK.TabIndex = 13
        Me.TabSPR_CONFIRM_VBK.Text = "ПД в других банках"
        '
        'btnDeleteSprConfirmVBK
        '
        Me.btnDeleteSprConfirmVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteSprConfirmVBK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteSprConfirmVBK.Enabled = False
        Me.btnDeleteSprConfirmVBK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteSprConfirmVBK.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDeleteSprConfirmVBK.Location = New System.Drawing.Point(788, 68)
        Me.btnDeleteSprConfirmVBK.Name = "btnDeleteSprConfirmVBK"
        Me.btnDeleteSprConfirmVBK.Size = New System.Drawing.Size(32, 23)
        Me.btnDeleteSprConfirmVBK.TabIndex = 51
        Me.btnDeleteSprConfirmVBK.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnDeleteSprConfirmVBK, "Удалить")
        '
        'btnEditSprConfirmVBK
        '
        Me.btnEditSprConfirmVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditSprConfirmVBK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditSprConfirmVBK.Enabled = False
        Me.btnEditSprConfirmVBK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditSprConfirmVBK.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditSprConfirmVBK.Location = New System.Drawing.Point(788, 39)
        Me.btnEditSprConfirmVBK.Name = "btnEditSprConfirmVBK"
        Me.btnEditSprConfirmVBK.Size = New System.Drawing.Size(32, 23)
        Me.btnEditSprConfirmVBK.TabIndex = 52
        Me.btnEditSprConfirmVBK.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnEditSprConfirmVBK, "Изменить")
    End Sub

End Class

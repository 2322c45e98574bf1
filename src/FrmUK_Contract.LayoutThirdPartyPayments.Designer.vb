Partial Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle110 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle111 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle112 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle113 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle114 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle115 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle116 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle117 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle118 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle119 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle120 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle121 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUK_Contract))
        Dim DataGridViewCellStyle122 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle123 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle124 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle125 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle126 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle127 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle128 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle129 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle130 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle131 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle132 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle133 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle134 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle135 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle136 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle137 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle138 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle139 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle140 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle141 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle142 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle143 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle144 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle145 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle146 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle147 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Me.tb8_DGR.Size = New System.Drawing.Size(121, 20)
        Me.tb8_DGR.TabIndex = 60
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 221)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(338, 20)
        Me.Label17.TabIndex = 117
        Me.Label17.Text = "Дата внесения записи в государственный реестр"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_KPP
        '
        Me.tb8_KPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_KPP.Location = New System.Drawing.Point(594, 245)
        Me.tb8_KPP.MaxLength = 9
        Me.tb8_KPP.Name = "tb8_KPP"
        Me.tb8_KPP.Size = New System.Drawing.Size(237, 20)
        Me.tb8_KPP.TabIndex = 62
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.Location = New System.Drawing.Point(474, 245)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(113, 20)
        Me.Label18.TabIndex = 116
        Me.Label18.Text = "КПП"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_INN
        '
        Me.tb8_INN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_INN.Location = New System.Drawing.Point(225, 245)
        Me.tb8_INN.MaxLength = 12
        Me.tb8_INN.Name = "tb8_INN"
        Me.tb8_INN.Size = New System.Drawing.Size(243, 20)
        Me.tb8_INN.TabIndex = 61
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.Location = New System.Drawing.Point(3, 245)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(216, 20)
        Me.Label19.TabIndex = 115
        Me.Label19.Text = "ИНН"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_OGRN
        '
        Me.tb8_OGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_OGRN.Location = New System.Drawing.Point(347, 197)
        Me.tb8_OGRN.MaxLength = 15
        Me.tb8_OGRN.Name = "tb8_OGRN"
        Me.tb8_OGRN.Size = New System.Drawing.Size(243, 20)
        Me.tb8_OGRN.TabIndex = 59
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 197)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(338, 20)
        Me.Label20.TabIndex = 110
        Me.Label20.Text = "Основной государственный регистрационный номер"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_Office
        '
        Me.tb8_Office.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb8_Office.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_Office.Location = New System.Drawing.Point(715, 173)
        Me.tb8_Office.MaxLength = 100
        Me.tb8_Office.Name = "tb8_Office"
        Me.tb8_Office.Size = New System.Drawing.Size(116, 20)
        Me.tb8_Office.TabIndex = 58
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.Location = New System.Drawing.Point(596, 173)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(114, 20)
        Me.Label21.TabIndex = 108
        Me.Label21.Text = "Офис (квартира)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_Korpus
        '
        Me.tb8_Korpus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_Korpus.Location = New System.Drawing.Point(474, 173)
        Me.tb8_Korpus.MaxLength = 100
        Me.tb8_Korpus.Name = "tb8_Korpus"
        Me.tb8_Korpus.Size = New System.Drawing.Size(116, 20)
        Me.tb8_Korpus.TabIndex = 57
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label22.Location = New System.Drawing.Point(347, 173)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(121, 20)
        Me.Label22.TabIndex = 105
        Me.Label22.Text = "Корпус (строение)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_House
        '
        Me.tb8_House.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_House.Location = New System.Drawing.Point(225, 173)
        Me.tb8_House.MaxLength = 100
        Me.tb8_House.Name = "tb8_House"
        Me.tb8_House.Size = New System.Drawing.Size(116, 20)
        Me.tb8_House.TabIndex = 56
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label23.Location = New System.Drawing.Point(3, 173)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(216, 20)
        Me.Label23.TabIndex = 102
        Me.Label23.Text = "Номер дома (владение)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_Street
        '
        Me.tb8_Street.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb8_Street.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_Street.Location = New System.Drawing.Point(225, 149)
        Me.tb8_Street.MaxLength = 250
        Me.tb8_Street.Name = "tb8_Street"
        Me.tb8_Street.Size = New System.Drawing.Size(606, 20)
        Me.tb8_Street.TabIndex = 55
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label24.Location = New System.Drawing.Point(3, 149)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(216, 20)
        Me.Label24.TabIndex = 99
        Me.Label24.Text = "Улица (проспект, переулок и т.д.)"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_Punkt
        '
        Me.tb8_Punkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb8_Punkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_Punkt.Location = New System.Drawing.Point(225, 125)
        Me.tb8_Punkt.MaxLength = 250
        Me.tb8_Punkt.Name = "tb8_Punkt"
        Me.tb8_Punkt.Size = New System.Drawing.Size(606, 20)
        Me.tb8_Punkt.TabIndex = 54
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 125)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(216, 20)
        Me.Label25.TabIndex = 97
        Me.Label25.Text = "Населённый пункт"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_City
        '
        Me.tb8_City.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb8_City.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_City.Location = New System.Drawing.Point(225, 101)
        Me.tb8_City.MaxLength = 250
        Me.tb8_City.Name = "tb8_City"
        Me.tb8_City.Size = New System.Drawing.Size(606, 20)
        Me.tb8_City.TabIndex = 53
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label35.Location = New System.Drawing.Point(3, 101)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(216, 20)
        Me.Label35.TabIndex = 95
        Me.Label35.Text = "Город"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_Region
        '
        Me.tb8_Region.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb8_Region.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_Region.Location = New System.Drawing.Point(225, 77)
        Me.tb8_Region.MaxLength = 250
        Me.tb8_Region.Name = "tb8_Region"
        Me.tb8_Region.Size = New System.Drawing.Size(606, 20)
        Me.tb8_Region.TabIndex = 52
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label36.Location = New System.Drawing.Point(3, 77)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(216, 20)
        Me.Label36.TabIndex = 94
        Me.Label36.Text = "Район"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_Sub
        '
        Me.tb8_Sub.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb8_Sub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_Sub.Location = New System.Drawing.Point(225, 53)
        Me.tb8_Sub.MaxLength = 250
        Me.tb8_Sub.Name = "tb8_Sub"
        Me.tb8_Sub.Size = New System.Drawing.Size(606, 20)
        Me.tb8_Sub.TabIndex = 51
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Silver
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label37.Location = New System.Drawing.Point(3, 53)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(216, 20)
        Me.Label37.TabIndex = 93
        Me.Label37.Text = "Субъект РФ"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_NameR
        '
        Me.tb8_NameR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb8_NameR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_NameR.Location = New System.Drawing.Point(225, 29)
        Me.tb8_NameR.MaxLength = 300
        Me.tb8_NameR.Name = "tb8_NameR"
        Me.tb8_NameR.Size = New System.Drawing.Size(606, 20)
        Me.tb8_NameR.TabIndex = 50
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label41.Location = New System.Drawing.Point(3, 29)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(216, 20)
        Me.Label41.TabIndex = 92
        Me.Label41.Text = "Наименование"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabThirdParty
        '
        Me.tabThirdParty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabThirdParty.Controls.Add(Me.btnEditThirdParty)
        Me.tabThirdParty.Controls.Add(Me.btnDownThirdParty)
        Me.tabThirdParty.Controls.Add(Me.btnUpThirdParty)
        Me.tabThirdParty.Controls.Add(Me.btnRemoveThirdParty)
        Me.tabThirdParty.Controls.Add(Me.btnAddThirdParty)
        Me.tabThirdParty.Controls.Add(Me.gridThirdParty)
        Me.tabThirdParty.Location = New System.Drawing.Point(4, 193)
        Me.tabThirdParty.Name = "tabThirdParty"
        Me.tabThirdParty.Size = New System.Drawing.Size(840, 270)
        Me.tabThirdParty.TabIndex = 19
        Me.tabThirdParty.Text = "9. Сведения о третьем лице, которым осуществлен (в пользу которого осуществлен) " &
            "платеж или иное исполнение обязательств"
        '
        'btnEditThirdParty
        '
        Me.btnEditThirdParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditThirdParty.BackColor = System.Drawing.Color.Transparent
        Me.btnEditThirdParty.Enabled = False
        Me.btnEditThirdParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditThirdParty.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditThirdParty.Location = New System.Drawing.Point(800, 32)
        Me.btnEditThirdParty.Name = "btnEditThirdParty"
        Me.btnEditThirdParty.Size = New System.Drawing.Size(32, 23)
        Me.btnEditThirdParty.TabIndex = 44
        Me.btnEditThirdParty.UseVisualStyleBackColor = False
        '
        'btnDownThirdParty
        '
        Me.btnDownThirdParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownThirdParty.Enabled = False
        Me.btnDownThirdParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownThirdParty.Image = My.Resources.Resources.img_MoveDown_16x16
        Me.btnDownThirdParty.Location = New System.Drawing.Point(800, 136)
        Me.btnDownThirdParty.Name = "btnDownThirdParty"
        Me.btnDownThirdParty.Size = New System.Drawing.Size(32, 23)
        Me.btnDownThirdParty.TabIndex = 47
        Me.btnDownThirdParty.UseVisualStyleBackColor = True
        '
        'btnUpThirdParty
        '
        Me.btnUpThirdParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpThirdParty.Enabled = False
        Me.btnUpThirdParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpThirdParty.Image = My.Resources.Resources.img_MoveUp_16x16
        Me.btnUpThirdParty.Location = New System.Drawing.Point(800, 107)
        Me.btnUpThirdParty.Name = "btnUpThirdParty"
        Me.btnUpThirdParty.Size = New System.Drawing.Size(32, 23)
        Me.btnUpThirdParty.TabIndex = 46
        Me.btnUpThirdParty.UseVisualStyleBackColor = True
        '
        'btnRemoveThirdParty
        '
        Me.btnRemoveThirdParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveThirdParty.Enabled = False
        Me.btnRemoveThirdParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveThirdParty.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnRemoveThirdParty.Location = New System.Drawing.Point(800, 61)
        Me.btnRemoveThirdParty.Name = "btnRemoveThirdParty"
        Me.btnRemoveThirdParty.Size = New System.Drawing.Size(32, 23)
        Me.btnRemoveThirdParty.TabIndex = 45
        Me.btnRemoveThirdParty.UseVisualStyleBackColor = True
        '
        'btnAddThirdParty
        '
        Me.btnAddThirdParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddThirdParty.BackColor = System.Drawing.Color.Transparent
        Me.btnAddThirdParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddThirdParty.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddThirdParty.Location = New System.Drawing.Point(800, 3)
        Me.btnAddThirdParty.Name = "btnAddThirdParty"
        Me.btnAddThirdParty.Size = New System.Drawing.Size(32, 23)
        Me.btnAddThirdParty.TabIndex = 43
        Me.btnAddThirdParty.UseVisualStyleBackColor = False
        '
        'gridThirdParty
        '
        Me.gridThirdParty.AllowUserToAddRows = False
        Me.gridThirdParty.AllowUserToDeleteRows = False
        Me.gridThirdParty.AllowUserToOrderColumns = True
        Me.gridThirdParty.AllowUserToResizeRows = False
        DataGridViewCellStyle110.BackColor = System.Drawing.Color.LightGray
        Me.gridThirdParty.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle110
        Me.gridThirdParty.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridThirdParty.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridThirdParty.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle111.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle111.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle111.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle111.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle111.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle111.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle111.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridThirdParty.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle111
        Me.gridThirdParty.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridThirdParty.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.PS_THIRD_PARTY_ID, Me.THIRD_PARTY_ID, Me.NAME_9, Me.INN, Me.KODS_9, Me.PRIM_9})
        DataGridViewCellStyle112.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle112.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle112.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle112.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle112.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle112.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle112.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridThirdParty.DefaultCellStyle = DataGridViewCellStyle112
        Me.gridThirdParty.Legend = Nothing
        Me.gridThirdParty.Location = New System.Drawing.Point(3, 3)
        Me.gridThirdParty.Name = "gridThirdParty"
        Me.gridThirdParty.ReadOnly = True
        DataGridViewCellStyle113.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle113.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle113.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle113.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle113.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle113.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridThirdParty.RowHeadersDefaultCellStyle = DataGridViewCellStyle113
        Me.gridThirdParty.RowHeadersWidth = 50
        Me.gridThirdParty.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle114.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridThirdParty.RowsDefaultCellStyle = DataGridViewCellStyle114
        Me.gridThirdParty.RowsNumbering = True
        Me.gridThirdParty.RowTemplate.Height = 19
        Me.gridThirdParty.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridThirdParty.Size = New System.Drawing.Size(791, 263)
        Me.gridThirdParty.TabIndex = 38
        '
        'ID
        '
        Me.ID.AllowUserToSee = False
        Me.ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ID.DataPropertyName = "ID"
        DataGridViewCellStyle115.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ID.DefaultCellStyle = DataGridViewCellStyle115
        Me.ID.HeaderText = "ID"
        Me.ID.IsPrimaryKey = True
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'PS_THIRD_PARTY_ID
        '
        Me.PS_THIRD_PARTY_ID.AllowUserToSee = False
        Me.PS_THIRD_PARTY_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_THIRD_PARTY_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_THIRD_PARTY_ID.DataPropertyName = "PS_THIRD_PARTY_ID"
        DataGridViewCellStyle116.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_THIRD_PARTY_ID.DefaultCellStyle = DataGridViewCellStyle116
        Me.PS_THIRD_PARTY_ID.HeaderText = "PS_THIRD_PARTY_ID"
        Me.PS_THIRD_PARTY_ID.Name = "PS_THIRD_PARTY_ID"
        Me.PS_THIRD_PARTY_ID.ReadOnly = True
        Me.PS_THIRD_PARTY_ID.Visible = False
        '
        'THIRD_PARTY_ID
        '
        Me.THIRD_PARTY_ID.AllowUserToSee = False
        Me.THIRD_PARTY_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.THIRD_PARTY_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.THIRD_PARTY_ID.DataPropertyName = "THIRD_PARTY_ID"
        DataGridViewCellStyle117.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.THIRD_PARTY_ID.DefaultCellStyle = DataGridViewCellStyle117
        Me.THIRD_PARTY_ID.HeaderText = "THIRD_PARTY_ID"
        Me.THIRD_PARTY_ID.Name = "THIRD_PARTY_ID"
        Me.THIRD_PARTY_ID.ReadOnly = True
        Me.THIRD_PARTY_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.THIRD_PARTY_ID.Visible = False
        '
        'NAME_9
        '
        Me.NAME_9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_9.DataPropertyName = "NAME"
        DataGridViewCellStyle118.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_9.DefaultCellStyle = DataGridViewCellStyle118
        Me.NAME_9.FillWeight = 200.0!
        Me.NAME_9.HeaderText = "Наименование"
        Me.NAME_9.Name = "NAME_9"
        Me.NAME_9.ReadOnly = True
        Me.NAME_9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'INN
        '
        Me.INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.INN.DataPropertyName = "INN"
        DataGridViewCellStyle119.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INN.DefaultCellStyle = DataGridViewCellStyle119
        Me.INN.HeaderText = "ИНН"
        Me.INN.Name = "INN"
        Me.INN.ReadOnly = True
        Me.INN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'KODS_9
        '
        Me.KODS_9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS_9.DataPropertyName = "KODS"
        DataGridViewCellStyle120.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_9.DefaultCellStyle = DataGridViewCellStyle120
        Me.KODS_9.FillWeight = 70.0!
        Me.KODS_9.HeaderText = "Код страны"
        Me.KODS_9.Name = "KODS_9"
        Me.KODS_9.ReadOnly = True
        '
        'PRIM_9
        '
        Me.PRIM_9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_9.DataPropertyName = "PRIM"
        DataGridViewCellStyle121.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_9.DefaultCellStyle = DataGridViewCellStyle121
        Me.PRIM_9.HeaderText = "Примечание"
        Me.PRIM_9.Name = "PRIM_9"
        Me.PRIM_9.ReadOnly = True
        '
        'tabOplataInfo
        '
        Me.tabOplataInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabOplataInfo.Controls.Add(Me.btnDelAllOplata)
        Me.tabOplataInfo.Controls.Add(Me.btnSumOplata)
        Me.tabOplataInfo.Controls.Add(Me.btnEditOplata)
        Me.tabOplataInfo.Controls.Add(Me.btnRemoveOplata)
        Me.tabOplataInfo.Controls.Add(Me.btnAddOplata)
        Me.tabOplataInfo.Controls.Add(Me.gridOplata)
        Me.tabOplataInfo.Location = New System.Drawing.Point(4, 193)
        Me.tabOplataInfo.Name = "tabOplataInfo"
        Me.tabOplataInfo.Size = New System.Drawing.Size(840, 270)
        Me.tabOplataInfo.TabIndex = 7
        Me.tabOplataInfo.Text = "Сведения о платежах"
        '
        'btnDelAllOplata
        '
        Me.btnDelAllOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelAllOplata.Enabled = False
        Me.btnDelAllOplata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelAllOplata.Image = CType(resources.GetObject("btnDelAllOplata.Image"), System.Drawing.Image)
        Me.btnDelAllOplata.Location = New System.Drawing.Point(801, 131)
        Me.btnDelAllOplata.Name = "btnDelAllOplata"
        Me.btnDelAllOplata.Size = New System.Drawing.Size(32, 23)
        Me.btnDelAllOplata.TabIndex = 51
        Me.btnDelAllOplata.UseVisualStyleBackColor = True
        '
        'btnSumOplata
        '
        Me.btnSumOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSumOplata.Enabled = False
        Me.btnSumOplata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSumOplata.Image = CType(resources.GetObject("btnSumOplata.Image"), System.Drawing.Image)
        Me.btnSumOplata.Location = New System.Drawing.Point(801, 102)
        Me.btnSumOplata.Name = "btnSumOplata"
        Me.btnSumOplata.Size = New System.Drawing.Size(32, 23)
        Me.btnSumOplata.TabIndex = 50
        Me.btnSumOplata.UseVisualStyleBackColor = True
        '
        'btnEditOplata
        '
        Me.btnEditOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditOplata.BackColor = System.Drawing.Color.Transparent
        Me.btnEditOplata.Enabled = False
        Me.btnEditOplata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditOplata.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditOplata.Location = New System.Drawing.Point(801, 32)
        Me.btnEditOplata.Name = "btnEditOplata"
        Me.btnEditOplata.Size = New System.Drawing.Size(32, 23)
        Me.btnEditOplata.TabIndex = 48
        Me.btnEditOplata.UseVisualStyleBackColor = False
        '
        'btnRemoveOplata
        '
        Me.btnRemoveOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveOplata.Enabled = False
        Me.btnRemoveOplata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveOplata.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnRemoveOplata.Location = New System.Drawing.Point(801, 61)
        Me.btnRemoveOplata.Name = "btnRemoveOplata"
        Me.btnRemoveOplata.Size = New System.Drawing.Size(32, 23)
        Me.btnRemoveOplata.TabIndex = 49
        Me.btnRemoveOplata.UseVisualStyleBackColor = True
        '
        'btnAddOplata
        '
        Me.btnAddOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddOplata.BackColor = System.Drawing.Color.Transparent
        Me.btnAddOplata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddOplata.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddOplata.Location = New System.Drawing.Point(801, 3)
        Me.btnAddOplata.Name = "btnAddOplata"
        Me.btnAddOplata.Size = New System.Drawing.Size(32, 23)
        Me.btnAddOplata.TabIndex = 47
        Me.btnAddOplata.UseVisualStyleBackColor = False
        '
        'gridOplata
        '
        Me.gridOplata.AllowUserToAddRows = False
        Me.gridOplata.AllowUserToChooseRows = True
        Me.gridOplata.AllowUserToDeleteRows = False
        Me.gridOplata.AllowUserToOrderColumns = True
        Me.gridOplata.AllowUserToResizeRows = False
        DataGridViewCellStyle122.BackColor = System.Drawing.Color.LightGray
        Me.gridOplata.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle122
        Me.gridOplata.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridOplata.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle123.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle123.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle123.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle123.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle123.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle123.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle123.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridOplata.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle123
        Me.gridOplata.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridOplata.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OPLATA_TYPE, Me.OPL_ID, Me.D_REFER, Me.DIRECTION, Me.KODOP, Me.VALP, Me.SUMP, Me.VALK, Me.SUMK, Me.D_OZHID, Me.OPLATA_VBK_KODS, Me.KOR, Me.N_KOR, Me.KODS_IN_BANK, Me.PR_PRED_DOC, Me.GridViewTextBoxColumn1, Me.KOD_VAL, Me.OPLATA_VBK_REGNB, Me.PRIZ_FIX, Me.D_AVANS, Me.TYPE, Me.TYPE_99010, Me.DKOR, Me.OPL_U_ISB_ID, Me.PR_CASH})
        Me.gridOplata.ContextMenuOnRows = Me.cntMnuGrid
        DataGridViewCellStyle124.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle124.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle124.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle124.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle124.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle124.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle124.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridOplata.DefaultCellStyle = DataGridViewCellStyle124
        Me.gridOplata.Legend = Nothing
        Me.gridOplata.Location = New System.Drawing.Point(3, 3)
        Me.gridOplata.Name = "gridOplata"
        Me.gridOplata.ReadOnly = True
        DataGridViewCellStyle125.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle125.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle125.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle125.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle125.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle125.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridOplata.RowHeadersDefaultCellStyle = DataGridViewCellStyle125
        Me.gridOplata.RowHeadersWidth = 35
        Me.gridOplata.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle126.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridOplata.RowsDefaultCellStyle = DataGridViewCellStyle126
        Me.gridOplata.RowsNumbering = True
        Me.gridOplata.RowTemplate.Height = 19
        Me.gridOplata.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridOplata.Size = New System.Drawing.Size(792, 263)
        Me.gridOplata.TabIndex = 1
        '
        'OPLATA_TYPE
        '
        Me.OPLATA_TYPE.AllowUserToSee = False
        Me.OPLATA_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPLATA_TYPE.DataPropertyName = "OPLATA_TYPE"
        DataGridViewCellStyle127.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_TYPE.DefaultCellStyle = DataGridViewCellStyle127
        Me.OPLATA_TYPE.HeaderText = "OPLATA_TYPE"
        Me.OPLATA_TYPE.IsPrimaryKey = True
        Me.OPLATA_TYPE.Name = "OPLATA_TYPE"
        Me.OPLATA_TYPE.ReadOnly = True
        Me.OPLATA_TYPE.Visible = False
        '
        'OPL_ID
        '
        Me.OPL_ID.AllowUserToSee = False
        Me.OPL_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_ID.DataPropertyName = "OPL_ID"
        DataGridViewCellStyle128.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_ID.DefaultCellStyle = DataGridViewCellStyle128
        Me.OPL_ID.HeaderText = "OPL_ID"
        Me.OPL_ID.IsPrimaryKey = True
        Me.OPL_ID.Name = "OPL_ID"
        Me.OPL_ID.ReadOnly = True
        Me.OPL_ID.Visible = False
        Me.OPL_ID.Width = 107
        '
        'D_REFER
        '
        Me.D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_REFER.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DayMonthYear
        Me.D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle129.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle129.Format = "dd.MM.yyyy"
        DataGridViewCellStyle129.NullValue = Nothing
        Me.D_REFER.DefaultCellStyle = DataGridViewCellStyle129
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
        DataGridViewCellStyle130.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.DefaultCellStyle = DataGridViewCellStyle130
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
        DataGridViewCellStyle131.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.DefaultCellStyle = DataGridViewCellStyle131
        Me.KODOP.HeaderText = "Код вида валютной операции"
        Me.KODOP.Name = "KODOP"
        Me.KODOP.ReadOnly = True
        Me.KODOP.Width = 138
        '
        'VALP
        '
        Me.VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle132.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle132
        Me.VALP.HeaderText = "Код валюты платежа"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 98
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle133.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle133.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle133
        Me.SUMP.HeaderText = "Сумма платежа в валюте платежа"
        Me.SUMP.Name = "SUMP"
        Me.SUMP.ReadOnly = True
        Me.SUMP.Width = 125
        '
        'VALK
        '
        Me.VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle134.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle134
        Me.VALK.HeaderText = "Код валюты контракта"
        Me.VALK.Name = "VALK"
        Me.VALK.ReadOnly = True
        Me.VALK.Width = 98
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle135.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle135.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle135
        Me.SUMK.HeaderText = "Сумма платежа в валюте контракта"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Width = 125
        '
        'D_OZHID
        '
        Me.D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DayMonthYear
        Me.D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle136.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle136.Format = "dd.MM.yyyy"
        DataGridViewCellStyle136.NullValue = Nothing
        Me.D_OZHID.DefaultCellStyle = DataGridViewCellStyle136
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
        DataGridViewCellStyle137.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_VBK_KODS.DefaultCellStyle = DataGridViewCellStyle137
        Me.OPLATA_VBK_KODS.HeaderText = "Код страны банка получателя (отправителя) платежа"
        Me.OPLATA_VBK_KODS.Name = "OPLATA_VBK_KODS"
        Me.OPLATA_VBK_KODS.ReadOnly = True
        Me.OPLATA_VBK_KODS.Width = 170
        '
        'KOR
        '
        Me.KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle138.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.DefaultCellStyle = DataGridViewCellStyle138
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
        DataGridViewCellStyle139.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.DefaultCellStyle = DataGridViewCellStyle139
        Me.N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.N_KOR.Name = "N_KOR"
        Me.N_KOR.ReadOnly = True
        '
        'KODS_IN_BANK
        '
        Me.KODS_IN_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS_IN_BANK.DataPropertyName = "KODS_IN_BANK"
        DataGridViewCellStyle140.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.DefaultCellStyle = DataGridViewCellStyle140
        Me.KODS_IN_BANK.HeaderText = "Код страны банка-нерезидента"
        Me.KODS_IN_BANK.Name = "KODS_IN_BANK"
        Me.KODS_IN_BANK.ReadOnly = True
        Me.KODS_IN_BANK.Width = 170
        '
        'PR_PRED_DOC
        '
        Me.PR_PRED_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PRED_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_PRED_DOC.DataPropertyName = "PR_PRED_DOC"
        DataGridViewCellStyle141.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PRED_DOC.DefaultCellStyle = DataGridViewCellStyle141
        Me.PR_PRED_DOC.HeaderText = "Признак представления документов"
        Me.PR_PRED_DOC.Name = "PR_PRED_DOC"
        Me.PR_PRED_DOC.ReadOnly = True
        '
        'GridViewTextBoxColumn1
        '
        Me.GridViewTextBoxColumn1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn1.DataPropertyName = "PRIM"
        DataGridViewCellStyle142.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle142
        Me.GridViewTextBoxColumn1.HeaderText = "Примечание"
        Me.GridViewTextBoxColumn1.Name = "GridViewTextBoxColumn1"
        Me.GridViewTextBoxColumn1.ReadOnly = True
        Me.GridViewTextBoxColumn1.Width = 105
        '
        'KOD_VAL
        '
        Me.KOD_VAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOD_VAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KOD_VAL.DataPropertyName = "KOD_VAL"
        DataGridViewCellStyle143.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOD_VAL.DefaultCellStyle = DataGridViewCellStyle143
        Me.KOD_VAL.HeaderText = "Код валюты корреспондентского счета"
        Me.KOD_VAL.Name = "KOD_VAL"
        Me.KOD_VAL.ReadOnly = True
        Me.KOD_VAL.Width = 167
        '
        'OPLATA_VBK_REGNB
        '
        Me.OPLATA_VBK_REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_VBK_REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPLATA_VBK_REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle144.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_VBK_REGNB.DefaultCellStyle = DataGridViewCellStyle144
        Me.OPLATA_VBK_REGNB.HeaderText = "Регистрационный номер банка, отразившего данные сведения в ВБК"
        Me.OPLATA_VBK_REGNB.Name = "OPLATA_VBK_REGNB"
        Me.OPLATA_VBK_REGNB.ReadOnly = True
        Me.OPLATA_VBK_REGNB.Width = 180
        '
        'PRIZ_FIX
        '
        Me.PRIZ_FIX.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_FIX.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_FIX.DataPropertyName = "PRIZ_FIX"
        DataGridViewCellStyle145.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_FIX.DefaultCellStyle = DataGridViewCellStyle145
        Me.PRIZ_FIX.HeaderText = "Признак периодического фиксированного платежа"
        Me.PRIZ_FIX.Name = "PRIZ_FIX"
        Me.PRIZ_FIX.ReadOnly = True
        Me.PRIZ_FIX.Width = 200
        '
        'D_AVANS
        '
        Me.D_AVANS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_AVANS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_AVANS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DayMonthYear
        Me.D_AVANS.DataPropertyName = "D_AVANS"
        DataGridViewCellStyle146.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle146.Format = "dd.MM.yyyy"
        Me.D_AVANS.DefaultCellStyle = DataGridViewCellStyle146
        Me.D_AVANS.HeaderText = "Срок возврата аванса"
        Me.D_AVANS.Name = "D_AVANS"
        Me.D_AVANS.ReadOnly = True
        Me.D_AVANS.Visible = False
        '
        'TYPE
        '
        Me.TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE.DataPropertyName = "TYPE_35010_35020"
        DataGridViewCellStyle147.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.DefaultCellStyle = DataGridViewCellStyle147
        Me.TYPE.HeaderText = "Детализация кодов 35010 и 35020"
        Me.TYPE.Name = "TYPE"
        Me.TYPE.ReadOnly = True
        Me.TYPE.Visible = False
        Me.TYPE.Width = 111
        '
        'TYPE_99010
        '
        Me.TYPE_99010.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_99010.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE_99010.DataPropertyName = "TYPE_99010"
    End Sub
End Class

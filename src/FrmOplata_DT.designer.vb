<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOplata_DT
    Inherits System.Windows.Forms.Form

    'Overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.cmbNameVALK = New System.Windows.Forms.ComboBox()
        Me.cmbVALK = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbND = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbG0121 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbG222 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbG28221 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbG28212 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbDT_STATUS_DESCRIPTION = New System.Windows.Forms.TextBox()
        Me.cmbPrevDT = New System.Windows.Forms.ComboBox()
        Me.btnPrevDTAdd = New System.Windows.Forms.Button()
        Me.btnPrevDTEdit = New System.Windows.Forms.Button()
        Me.btnPrevDTRemove = New System.Windows.Forms.Button()
        Me.btnUpPrevDT = New System.Windows.Forms.Button()
        Me.btnDownPrevDT = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbCOMMENT_CBR = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbEXIST_CBR = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.tbNAMEV_CBR = New System.Windows.Forms.TextBox()
        Me.tbKOD_LAT_CBR = New System.Windows.Forms.TextBox()
        Me.tbND_CBR = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmbPrevDT_CBR = New System.Windows.Forms.ComboBox()
        Me.tbG0121_CBR = New System.Windows.Forms.TextBox()
        Me.tbG28212_CBR = New System.Windows.Forms.TextBox()
        Me.tbG222_CBR = New System.Windows.Forms.TextBox()
        Me.tbG28221_CBR = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.grpPrevDT = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tbREC_ID_FULL_ES = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbFILE_NAME_ARJ = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbFILE_NAME_ES = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbFILE_NAME_CBR = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbFILE_NAME_QUERY = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbREC_ID_FULL = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnExclude_QUERY = New System.Windows.Forms.Button()
        Me.btnExclude_ES = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpPrevDT.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(8, 102)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(218, 21)
        Me.Label69.TabIndex = 0
        Me.Label69.Text = "Код валюты договора"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(698, 719)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "Добавить"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(796, 719)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 14
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'cmbNameVALK
        '
        Me.cmbNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK.DisplayMember = "NAMEV"
        Me.cmbNameVALK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK.DropDownWidth = 500
        Me.cmbNameVALK.FormattingEnabled = True
        Me.cmbNameVALK.Location = New System.Drawing.Point(82, 84)
        Me.cmbNameVALK.Name = "cmbNameVALK"
        Me.cmbNameVALK.Size = New System.Drawing.Size(224, 21)
        Me.cmbNameVALK.Sorted = True
        Me.cmbNameVALK.TabIndex = 2
        Me.cmbNameVALK.ValueMember = "KOD_LAT"
        '
        'cmbVALK
        '
        Me.cmbVALK.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbVALK.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVALK.DisplayMember = "KOD_LAT"
        Me.cmbVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVALK.FormattingEnabled = True
        Me.cmbVALK.Location = New System.Drawing.Point(6, 84)
        Me.cmbVALK.MaxLength = 3
        Me.cmbVALK.Name = "cmbVALK"
        Me.cmbVALK.Size = New System.Drawing.Size(70, 21)
        Me.cmbVALK.Sorted = True
        Me.cmbVALK.TabIndex = 1
        Me.cmbVALK.ValueMember = "KOD"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(218, 21)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Регистрационный номер ДТ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbND
        '
        Me.tbND.Location = New System.Drawing.Point(6, 22)
        Me.tbND.MaxLength = 23
        Me.tbND.Name = "tbND"
        Me.tbND.Size = New System.Drawing.Size(300, 20)
        Me.tbND.TabIndex = 40
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(218, 21)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Код заявляемой там. процедуры"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbG0121
        '
        Me.tbG0121.Location = New System.Drawing.Point(6, 52)
        Me.tbG0121.MaxLength = 2
        Me.tbG0121.Name = "tbG0121"
        Me.tbG0121.Size = New System.Drawing.Size(300, 20)
        Me.tbG0121.TabIndex = 42
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(218, 21)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Общая стоимость товаров"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbG222
        '
        Me.tbG222.Location = New System.Drawing.Point(6, 114)
        Me.tbG222.MaxLength = 20
        Me.tbG222.Name = "tbG222"
        Me.tbG222.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbG222.Size = New System.Drawing.Size(300, 20)
        Me.tbG222.TabIndex = 44
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(218, 21)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "Код характера сделки"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbG28221
        '
        Me.tbG28221.Location = New System.Drawing.Point(6, 145)
        Me.tbG28221.MaxLength = 3
        Me.tbG28221.Name = "tbG28221"
        Me.tbG28221.Size = New System.Drawing.Size(300, 20)
        Me.tbG28221.TabIndex = 46
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 194)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(218, 21)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "Код особенностей сделки"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbG28212
        '
        Me.tbG28212.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbG28212.Location = New System.Drawing.Point(6, 176)
        Me.tbG28212.MaxLength = 2
        Me.tbG28212.Name = "tbG28212"
        Me.tbG28212.Size = New System.Drawing.Size(300, 20)
        Me.tbG28212.TabIndex = 48
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(221, 21)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Статус ДТ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDT_STATUS_DESCRIPTION
        '
        Me.tbDT_STATUS_DESCRIPTION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDT_STATUS_DESCRIPTION.Location = New System.Drawing.Point(234, 16)
        Me.tbDT_STATUS_DESCRIPTION.MaxLength = 23
        Me.tbDT_STATUS_DESCRIPTION.Name = "tbDT_STATUS_DESCRIPTION"
        Me.tbDT_STATUS_DESCRIPTION.ReadOnly = True
        Me.tbDT_STATUS_DESCRIPTION.Size = New System.Drawing.Size(624, 20)
        Me.tbDT_STATUS_DESCRIPTION.TabIndex = 50
        '
        'cmbPrevDT
        '
        Me.cmbPrevDT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cmbPrevDT.FormattingEnabled = True
        Me.cmbPrevDT.Location = New System.Drawing.Point(10, 19)
        Me.cmbPrevDT.Name = "cmbPrevDT"
        Me.cmbPrevDT.Size = New System.Drawing.Size(246, 163)
        Me.cmbPrevDT.TabIndex = 52
        '
        'btnPrevDTAdd
        '
        Me.btnPrevDTAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevDTAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevDTAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.btnPrevDTAdd.Location = New System.Drawing.Point(262, 19)
        Me.btnPrevDTAdd.Name = "btnPrevDTAdd"
        Me.btnPrevDTAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnPrevDTAdd.TabIndex = 54
        Me.btnPrevDTAdd.UseVisualStyleBackColor = False
        '
        'btnPrevDTEdit
        '
        Me.btnPrevDTEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevDTEdit.Enabled = False
        Me.btnPrevDTEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevDTEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnPrevDTEdit.Location = New System.Drawing.Point(262, 48)
        Me.btnPrevDTEdit.Name = "btnPrevDTEdit"
        Me.btnPrevDTEdit.Size = New System.Drawing.Size(32, 23)
        Me.btnPrevDTEdit.TabIndex = 55
        Me.btnPrevDTEdit.UseVisualStyleBackColor = False
        '
        'btnPrevDTRemove
        '
        Me.btnPrevDTRemove.Enabled = False
        Me.btnPrevDTRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevDTRemove.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnPrevDTRemove.Location = New System.Drawing.Point(262, 77)
        Me.btnPrevDTRemove.Name = "btnPrevDTRemove"
        Me.btnPrevDTRemove.Size = New System.Drawing.Size(32, 23)
        Me.btnPrevDTRemove.TabIndex = 56
        Me.btnPrevDTRemove.UseVisualStyleBackColor = True
        '
        'btnUpPrevDT
        '
        Me.btnUpPrevDT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpPrevDT.ForeColor = System.Drawing.Color.Black
        Me.btnUpPrevDT.Image = My.Resources.Resources.img_MoveUp_16x16
        Me.btnUpPrevDT.Location = New System.Drawing.Point(262, 115)
        Me.btnUpPrevDT.Name = "btnUpPrevDT"
        Me.btnUpPrevDT.Size = New System.Drawing.Size(32, 23)
        Me.btnUpPrevDT.TabIndex = 57
        Me.btnUpPrevDT.TabStop = False
        '
        'btnDownPrevDT
        '
        Me.btnDownPrevDT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownPrevDT.ForeColor = System.Drawing.Color.Black
        Me.btnDownPrevDT.Image = My.Resources.Resources.img_MoveDown_16x16
        Me.btnDownPrevDT.Location = New System.Drawing.Point(262, 144)
        Me.btnDownPrevDT.Name = "btnDownPrevDT"
        Me.btnDownPrevDT.Size = New System.Drawing.Size(32, 23)
        Me.btnDownPrevDT.TabIndex = 58
        Me.btnDownPrevDT.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbCOMMENT_CBR)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.tbEXIST_CBR)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(871, 491)
        Me.GroupBox1.TabIndex = 59
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Информация декларации на товары"
        '
        'tbCOMMENT_CBR
        '
        Me.tbCOMMENT_CBR.Location = New System.Drawing.Point(358, 460)
        Me.tbCOMMENT_CBR.MaxLength = 0
        Me.tbCOMMENT_CBR.Name = "tbCOMMENT_CBR"
        Me.tbCOMMENT_CBR.ReadOnly = True
        Me.tbCOMMENT_CBR.Size = New System.Drawing.Size(500, 20)
        Me.tbCOMMENT_CBR.TabIndex = 63
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 460)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(347, 21)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "Дополнительные сведения Банке России о ДТ"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbEXIST_CBR
        '
        Me.tbEXIST_CBR.Location = New System.Drawing.Point(358, 430)
        Me.tbEXIST_CBR.MaxLength = 0
        Me.tbEXIST_CBR.Name = "tbEXIST_CBR"
        Me.tbEXIST_CBR.ReadOnly = True
        Me.tbEXIST_CBR.Size = New System.Drawing.Size(500, 20)
        Me.tbEXIST_CBR.TabIndex = 62
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 429)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(347, 21)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Признак наличия в Банке России информации о ДТ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.tbNAMEV_CBR)
        Me.GroupBox4.Controls.Add(Me.tbKOD_LAT_CBR)
        Me.GroupBox4.Controls.Add(Me.tbND_CBR)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.tbG0121_CBR)
        Me.GroupBox4.Controls.Add(Me.tbG28212_CBR)
        Me.GroupBox4.Controls.Add(Me.tbG222_CBR)
        Me.GroupBox4.Controls.Add(Me.tbG28221_CBR)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(552, 19)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(312, 398)
        Me.GroupBox4.TabIndex = 62
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Информация ДФМ и ВК Банка России"
        '
        'tbNAMEV_CBR
        '
        Me.tbNAMEV_CBR.Location = New System.Drawing.Point(82, 84)
        Me.tbNAMEV_CBR.MaxLength = 2
        Me.tbNAMEV_CBR.Name = "tbNAMEV_CBR"
        Me.tbNAMEV_CBR.ReadOnly = True
        Me.tbNAMEV_CBR.Size = New System.Drawing.Size(224, 20)
        Me.tbNAMEV_CBR.TabIndex = 63
        '
        'tbKOD_LAT_CBR
        '
        Me.tbKOD_LAT_CBR.Location = New System.Drawing.Point(6, 84)
        Me.tbKOD_LAT_CBR.MaxLength = 2
        Me.tbKOD_LAT_CBR.Name = "tbKOD_LAT_CBR"
        Me.tbKOD_LAT_CBR.ReadOnly = True
        Me.tbKOD_LAT_CBR.Size = New System.Drawing.Size(70, 20)
        Me.tbKOD_LAT_CBR.TabIndex = 62
        '
        'tbND_CBR
        '
        Me.tbND_CBR.Location = New System.Drawing.Point(6, 22)
        Me.tbND_CBR.MaxLength = 23
        Me.tbND_CBR.Name = "tbND_CBR"
        Me.tbND_CBR.ReadOnly = True
        Me.tbND_CBR.Size = New System.Drawing.Size(300, 20)
        Me.tbND_CBR.TabIndex = 40
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmbPrevDT_CBR)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 208)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(300, 184)
        Me.GroupBox5.TabIndex = 60
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Предшествующие номера ДТ"
        '
        'cmbPrevDT_CBR
        '
        Me.cmbPrevDT_CBR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cmbPrevDT_CBR.FormattingEnabled = True
        Me.cmbPrevDT_CBR.Location = New System.Drawing.Point(10, 19)
        Me.cmbPrevDT_CBR.Name = "cmbPrevDT_CBR"
        Me.cmbPrevDT_CBR.Size = New System.Drawing.Size(246, 163)
        Me.cmbPrevDT_CBR.TabIndex = 52
        '
        'tbG0121_CBR
        '
        Me.tbG0121_CBR.Location = New System.Drawing.Point(6, 52)
        Me.tbG0121_CBR.MaxLength = 2
        Me.tbG0121_CBR.Name = "tbG0121_CBR"
        Me.tbG0121_CBR.ReadOnly = True
        Me.tbG0121_CBR.Size = New System.Drawing.Size(300, 20)
        Me.tbG0121_CBR.TabIndex = 42
        '
        'tbG28212_CBR
        '
        Me.tbG28212_CBR.Location = New System.Drawing.Point(6, 176)
        Me.tbG28212_CBR.MaxLength = 2
        Me.tbG28212_CBR.Name = "tbG28212_CBR"
        Me.tbG28212_CBR.ReadOnly = True
        Me.tbG28212_CBR.Size = New System.Drawing.Size(300, 20)
        Me.tbG28212_CBR.TabIndex = 48
        '
        'tbG222_CBR
        '
        Me.tbG222_CBR.Location = New System.Drawing.Point(6, 114)
        Me.tbG222_CBR.MaxLength = 20
        Me.tbG222_CBR.Name = "tbG222_CBR"
        Me.tbG222_CBR.ReadOnly = True
        Me.tbG222_CBR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbG222_CBR.Size = New System.Drawing.Size(300, 20)
        Me.tbG222_CBR.TabIndex = 44
        '
        'tbG28221_CBR
        '
        Me.tbG28221_CBR.Location = New System.Drawing.Point(6, 145)
        Me.tbG28221_CBR.MaxLength = 3
        Me.tbG28221_CBR.Name = "tbG28221_CBR"
        Me.tbG28221_CBR.ReadOnly = True
        Me.tbG28221_CBR.Size = New System.Drawing.Size(300, 20)
        Me.tbG28221_CBR.TabIndex = 46
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.tbND)
        Me.GroupBox3.Controls.Add(Me.grpPrevDT)
        Me.GroupBox3.Controls.Add(Me.tbG0121)
        Me.GroupBox3.Controls.Add(Me.cmbVALK)
        Me.GroupBox3.Controls.Add(Me.cmbNameVALK)
        Me.GroupBox3.Controls.Add(Me.tbG28212)
        Me.GroupBox3.Controls.Add(Me.tbG222)
        Me.GroupBox3.Controls.Add(Me.tbG28221)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(234, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(312, 398)
        Me.GroupBox3.TabIndex = 48
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Информация Клиента Банка"
        '
        'grpPrevDT
        '
        Me.grpPrevDT.Controls.Add(Me.cmbPrevDT)
        Me.grpPrevDT.Controls.Add(Me.btnPrevDTAdd)
        Me.grpPrevDT.Controls.Add(Me.btnDownPrevDT)
        Me.grpPrevDT.Controls.Add(Me.btnPrevDTEdit)
        Me.grpPrevDT.Controls.Add(Me.btnUpPrevDT)
        Me.grpPrevDT.Controls.Add(Me.btnPrevDTRemove)
        Me.grpPrevDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grpPrevDT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grpPrevDT.Location = New System.Drawing.Point(6, 208)
        Me.grpPrevDT.Name = "grpPrevDT"
        Me.grpPrevDT.Size = New System.Drawing.Size(300, 184)
        Me.grpPrevDT.TabIndex = 60
        Me.grpPrevDT.TabStop = False
        Me.grpPrevDT.Text = "Предшествующие номера ДТ"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tbREC_ID_FULL_ES)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.tbFILE_NAME_ARJ)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.tbFILE_NAME_ES)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.tbFILE_NAME_CBR)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.tbFILE_NAME_QUERY)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.tbREC_ID_FULL)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.tbDT_STATUS_DESCRIPTION)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(13, 510)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(872, 196)
        Me.GroupBox2.TabIndex = 61
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Справочная информация"
        '
        'tbREC_ID_FULL_ES
        '
        Me.tbREC_ID_FULL_ES.Location = New System.Drawing.Point(234, 167)
        Me.tbREC_ID_FULL_ES.MaxLength = 0
        Me.tbREC_ID_FULL_ES.Name = "tbREC_ID_FULL_ES"
        Me.tbREC_ID_FULL_ES.ReadOnly = True
        Me.tbREC_ID_FULL_ES.Size = New System.Drawing.Size(623, 20)
        Me.tbREC_ID_FULL_ES.TabIndex = 65
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 166)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(221, 21)
        Me.Label14.TabIndex = 64
        Me.Label14.Text = "Номер записи в файле ЭС в ФТС"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFILE_NAME_ARJ
        '
        Me.tbFILE_NAME_ARJ.Location = New System.Drawing.Point(598, 78)
        Me.tbFILE_NAME_ARJ.MaxLength = 0
        Me.tbFILE_NAME_ARJ.Name = "tbFILE_NAME_ARJ"
        Me.tbFILE_NAME_ARJ.ReadOnly = True
        Me.tbFILE_NAME_ARJ.Size = New System.Drawing.Size(259, 20)
        Me.tbFILE_NAME_ARJ.TabIndex = 63
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(499, 77)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 21)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "Архив"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFILE_NAME_ES
        '
        Me.tbFILE_NAME_ES.Location = New System.Drawing.Point(234, 137)
        Me.tbFILE_NAME_ES.MaxLength = 0
        Me.tbFILE_NAME_ES.Name = "tbFILE_NAME_ES"
        Me.tbFILE_NAME_ES.ReadOnly = True
        Me.tbFILE_NAME_ES.Size = New System.Drawing.Size(623, 20)
        Me.tbFILE_NAME_ES.TabIndex = 58
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(221, 21)
        Me.Label12.TabIndex = 57
        Me.Label12.Text = "Файл ЭС в ФТС России"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFILE_NAME_CBR
        '
        Me.tbFILE_NAME_CBR.Location = New System.Drawing.Point(234, 106)
        Me.tbFILE_NAME_CBR.MaxLength = 0
        Me.tbFILE_NAME_CBR.Name = "tbFILE_NAME_CBR"
        Me.tbFILE_NAME_CBR.ReadOnly = True
        Me.tbFILE_NAME_CBR.Size = New System.Drawing.Size(623, 20)
        Me.tbFILE_NAME_CBR.TabIndex = 56
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 106)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(221, 21)
        Me.Label11.TabIndex = 55
        Me.Label11.Text = "Файл ЭС из ДФМ и ВК"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFILE_NAME_QUERY
        '
        Me.tbFILE_NAME_QUERY.Location = New System.Drawing.Point(234, 77)
        Me.tbFILE_NAME_QUERY.MaxLength = 0
        Me.tbFILE_NAME_QUERY.Name = "tbFILE_NAME_QUERY"
        Me.tbFILE_NAME_QUERY.ReadOnly = True
        Me.tbFILE_NAME_QUERY.Size = New System.Drawing.Size(259, 20)
        Me.tbFILE_NAME_QUERY.TabIndex = 54
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(221, 21)
        Me.Label10.TabIndex = 53
        Me.Label10.Text = "Файл запроса в ДФМ и ВК"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbREC_ID_FULL
        '
        Me.tbREC_ID_FULL.Location = New System.Drawing.Point(234, 47)
        Me.tbREC_ID_FULL.MaxLength = 0
        Me.tbREC_ID_FULL.Name = "tbREC_ID_FULL"
        Me.tbREC_ID_FULL.ReadOnly = True
        Me.tbREC_ID_FULL.Size = New System.Drawing.Size(623, 20)
        Me.tbREC_ID_FULL.TabIndex = 52
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(221, 21)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "Номер записи в файле запроса"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExclude_QUERY
        '
        Me.btnExclude_QUERY.Location = New System.Drawing.Point(13, 719)
        Me.btnExclude_QUERY.Name = "btnExclude_QUERY"
        Me.btnExclude_QUERY.Size = New System.Drawing.Size(310, 23)
        Me.btnExclude_QUERY.TabIndex = 62
        Me.btnExclude_QUERY.Text = "Исключить ДТ из запроса  в ДФМ и ВК Банка России"
        Me.btnExclude_QUERY.UseVisualStyleBackColor = True
        '
        'btnExclude_ES
        '
        Me.btnExclude_ES.Location = New System.Drawing.Point(338, 719)
        Me.btnExclude_ES.Name = "btnExclude_ES"
        Me.btnExclude_ES.Size = New System.Drawing.Size(281, 23)
        Me.btnExclude_ES.TabIndex = 63
        Me.btnExclude_ES.Text = "Исключить ДТ из ЭС в ФТС России"
        Me.btnExclude_ES.UseVisualStyleBackColor = True
        '
        'FrmOplata_DT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(898, 754)
        Me.Controls.Add(Me.btnExclude_ES)
        Me.Controls.Add(Me.btnExclude_QUERY)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = My.Resources.Resources.ico_UK
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmOplata_DT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmOplata_DT"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpPrevDT.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cmbNameVALK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVALK As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbND As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbG0121 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbG222 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbG28221 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbG28212 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbDT_STATUS_DESCRIPTION As System.Windows.Forms.TextBox
    Friend WithEvents cmbPrevDT As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrevDTAdd As System.Windows.Forms.Button
    Friend WithEvents btnPrevDTEdit As System.Windows.Forms.Button
    Friend WithEvents btnPrevDTRemove As System.Windows.Forms.Button
    Friend WithEvents btnUpPrevDT As System.Windows.Forms.Button
    Friend WithEvents btnDownPrevDT As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpPrevDT As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents tbNAMEV_CBR As System.Windows.Forms.TextBox
    Friend WithEvents tbKOD_LAT_CBR As System.Windows.Forms.TextBox
    Friend WithEvents tbND_CBR As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPrevDT_CBR As System.Windows.Forms.ComboBox
    Friend WithEvents tbG0121_CBR As System.Windows.Forms.TextBox
    Friend WithEvents tbG28212_CBR As System.Windows.Forms.TextBox
    Friend WithEvents tbG222_CBR As System.Windows.Forms.TextBox
    Friend WithEvents tbG28221_CBR As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tbEXIST_CBR As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbCOMMENT_CBR As System.Windows.Forms.TextBox
    Friend WithEvents tbREC_ID_FULL As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbFILE_NAME_QUERY As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbFILE_NAME_CBR As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbFILE_NAME_ES As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbFILE_NAME_ARJ As System.Windows.Forms.TextBox
    Friend WithEvents tbREC_ID_FULL_ES As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnExclude_QUERY As System.Windows.Forms.Button
    Friend WithEvents btnExclude_ES As System.Windows.Forms.Button
End Class

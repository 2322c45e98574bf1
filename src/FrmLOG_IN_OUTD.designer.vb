Partial Class FrmLOG_IN_OUTD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLOG_IN_OUTD))
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.ToolTipKODOP = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabLOG_IN_OUT_D = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.tabINFO = New System.Windows.Forms.TabPage()
        Me.tbINFO = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmbFIOUpolnomB = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.rbtnInDB = New System.Windows.Forms.RadioButton()
        Me.rbtnNoInDB = New System.Windows.Forms.RadioButton()
        Me.gbDocForReference = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbDocument = New System.Windows.Forms.ComboBox()
        Me.GridDoc = New System.Windows.Forms.DataGrid()
        Me.grbRekv = New System.Windows.Forms.GroupBox()
        Me.cmbNAME_DOC = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbFORMAT_DOC = New System.Windows.Forms.ComboBox()
        Me.btnMonth_D_KONTR = New System.Windows.Forms.Button()
        Me.btnMonth_DATE_DEF_VIOLATION = New System.Windows.Forms.Button()
        Me.tbDATE_DOC = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.tbNUMBER_DOC = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbDATE_LOG = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbDIRECTION_LOG = New System.Windows.Forms.ComboBox()
        Me.tbNUMBER_LOG = New System.Windows.Forms.TextBox()
        Me.grbResident = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnFindG = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.tabGRAFIC_FILES = New System.Windows.Forms.TabPage()
        Me.gbPathToFile = New System.Windows.Forms.GroupBox()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.tbPathToFile = New System.Windows.Forms.TextBox()
        Me.gbGrafic_Files = New System.Windows.Forms.GroupBox()
        Me.GridGraficFiles = New BCCAS.Data.GridView()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FILES_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAME_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REFERS_DOCUMENT_NAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TYPE_SAVE_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAME_PATH_URL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE_SAVE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.btnDeleteGF = New System.Windows.Forms.Button()
        Me.btnEditGF = New System.Windows.Forms.Button()
        Me.btnAddGF = New System.Windows.Forms.Button()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TTBtn = New System.Windows.Forms.ToolTip(Me.components)
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.tabLOG_IN_OUT_D.SuspendLayout()
        Me.tabINFO.SuspendLayout()
        Me.tbINFO.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.gbDocForReference.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbRekv.SuspendLayout()
        Me.grbResident.SuspendLayout()
        Me.tabGRAFIC_FILES.SuspendLayout()
        Me.gbPathToFile.SuspendLayout()
        Me.gbGrafic_Files.SuspendLayout()
        CType(Me.GridGraficFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(618, 629)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 31
        Me.BtnExit.Text = "Выход"
        '
        'BtnAdd
        '
        Me.BtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(7, 629)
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
        'tabLOG_IN_OUT_D
        '
        Me.tabLOG_IN_OUT_D.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabLOG_IN_OUT_D.Controls.Add(Me.TabNotVisible)
        Me.tabLOG_IN_OUT_D.Controls.Add(Me.tabINFO)
        Me.tabLOG_IN_OUT_D.Controls.Add(Me.tabGRAFIC_FILES)
        Me.tabLOG_IN_OUT_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabLOG_IN_OUT_D.HotTrack = True
        Me.tabLOG_IN_OUT_D.ItemSize = New System.Drawing.Size(600, 32)
        Me.tabLOG_IN_OUT_D.Location = New System.Drawing.Point(8, 0)
        Me.tabLOG_IN_OUT_D.Multiline = True
        Me.tabLOG_IN_OUT_D.Name = "tabLOG_IN_OUT_D"
        Me.tabLOG_IN_OUT_D.SelectedIndex = 0
        Me.tabLOG_IN_OUT_D.ShowToolTips = True
        Me.tabLOG_IN_OUT_D.Size = New System.Drawing.Size(704, 621)
        Me.tabLOG_IN_OUT_D.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tabLOG_IN_OUT_D.TabIndex = 30
        Me.tabLOG_IN_OUT_D.TabStop = False
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 36)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(696, 581)
        Me.TabNotVisible.TabIndex = 4
        '
        'tabINFO
        '
        Me.tabINFO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabINFO.Controls.Add(Me.tbINFO)
        Me.tabINFO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabINFO.Location = New System.Drawing.Point(4, 36)
        Me.tabINFO.Name = "tabINFO"
        Me.tabINFO.Size = New System.Drawing.Size(696, 581)
        Me.tabINFO.TabIndex = 0
        Me.tabINFO.Text = "1. Основная информация о документе "
        Me.tabINFO.ToolTipText = "Основная информация о документе "
        '
        'tbINFO
        '
        Me.tbINFO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbINFO.Controls.Add(Me.GroupBox5)
        Me.tbINFO.Controls.Add(Me.rbtnInDB)
        Me.tbINFO.Controls.Add(Me.rbtnNoInDB)
        Me.tbINFO.Controls.Add(Me.gbDocForReference)
        Me.tbINFO.Controls.Add(Me.grbRekv)
        Me.tbINFO.Controls.Add(Me.grbResident)
        Me.tbINFO.Location = New System.Drawing.Point(8, 2)
        Me.tbINFO.Name = "tbINFO"
        Me.tbINFO.Size = New System.Drawing.Size(678, 569)
        Me.tbINFO.TabIndex = 0
        Me.tbINFO.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.cmbFIOUpolnomB)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 511)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(664, 49)
        Me.GroupBox5.TabIndex = 23
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Уполномоченное лицо банка"
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFIOUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(176, 19)
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(480, 21)
        Me.cmbFIOUpolnomB.TabIndex = 25
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(162, 21)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Ф.И.О."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rbtnInDB
        '
        Me.rbtnInDB.AutoSize = True
        Me.rbtnInDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnInDB.Location = New System.Drawing.Point(330, 14)
        Me.rbtnInDB.Name = "rbtnInDB"
        Me.rbtnInDB.Size = New System.Drawing.Size(285, 17)
        Me.rbtnInDB.TabIndex = 2
        Me.rbtnInDB.Text = "Документ валютного контроля есть в базе данных"
        Me.rbtnInDB.UseVisualStyleBackColor = True
        Me.rbtnInDB.Visible = False
        '
        'rbtnNoInDB
        '
        Me.rbtnNoInDB.AutoSize = True
        Me.rbtnNoInDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnNoInDB.Location = New System.Drawing.Point(16, 14)
        Me.rbtnNoInDB.Name = "rbtnNoInDB"
        Me.rbtnNoInDB.Size = New System.Drawing.Size(285, 17)
        Me.rbtnNoInDB.TabIndex = 1
        Me.rbtnNoInDB.Text = "Документа валютного контроля нет в базе данных"
        Me.rbtnNoInDB.UseVisualStyleBackColor = True
        Me.rbtnNoInDB.Visible = False
        '
        'gbDocForReference
        '
        Me.gbDocForReference.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDocForReference.Controls.Add(Me.Label16)
        Me.gbDocForReference.Controls.Add(Me.cmbDocument)
        Me.gbDocForReference.Controls.Add(Me.GridDoc)
        Me.gbDocForReference.Enabled = False
        Me.gbDocForReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbDocForReference.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbDocForReference.Location = New System.Drawing.Point(8, 110)
        Me.gbDocForReference.Name = "gbDocForReference"
        Me.gbDocForReference.Size = New System.Drawing.Size(664, 247)
        Me.gbDocForReference.TabIndex = 8
        Me.gbDocForReference.TabStop = False
        Me.gbDocForReference.Text = "Ссылка на документ в базе данных"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(162, 21)
        Me.Label16.TabIndex = 69
        Me.Label16.Text = "Тип документа"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDocument
        '
        Me.cmbDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDocument.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocument.Location = New System.Drawing.Point(176, 15)
        Me.cmbDocument.MaxLength = 300
        Me.cmbDocument.Name = "cmbDocument"
        Me.cmbDocument.Size = New System.Drawing.Size(480, 21)
        Me.cmbDocument.TabIndex = 9
        '
        'GridDoc
        '
        Me.GridDoc.AlternatingBackColor = System.Drawing.Color.Silver
        Me.GridDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridDoc.BackColor = System.Drawing.Color.White
        Me.GridDoc.CaptionBackColor = System.Drawing.Color.Navy
        Me.GridDoc.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridDoc.CaptionForeColor = System.Drawing.Color.White
        Me.GridDoc.CaptionVisible = False
        Me.GridDoc.DataMember = ""
        Me.GridDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridDoc.ForeColor = System.Drawing.Color.Black
        Me.GridDoc.GridLineColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridDoc.HeaderForeColor = System.Drawing.Color.Black
        Me.GridDoc.LinkColor = System.Drawing.Color.Maroon
        Me.GridDoc.Location = New System.Drawing.Point(8, 40)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridDoc.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridDoc.SelectionForeColor = System.Drawing.Color.White
        Me.GridDoc.Size = New System.Drawing.Size(648, 199)
        Me.GridDoc.TabIndex = 10
        Me.GridDoc.TabStop = False
        '
        'grbRekv
        '
        Me.grbRekv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbRekv.Controls.Add(Me.cmbNAME_DOC)
        Me.grbRekv.Controls.Add(Me.Label14)
        Me.grbRekv.Controls.Add(Me.cmbFORMAT_DOC)
        Me.grbRekv.Controls.Add(Me.btnMonth_D_KONTR)
        Me.grbRekv.Controls.Add(Me.btnMonth_DATE_DEF_VIOLATION)
        Me.grbRekv.Controls.Add(Me.tbDATE_DOC)
        Me.grbRekv.Controls.Add(Me.Label36)
        Me.grbRekv.Controls.Add(Me.tbNUMBER_DOC)
        Me.grbRekv.Controls.Add(Me.Label34)
        Me.grbRekv.Controls.Add(Me.tbPRIM)
        Me.grbRekv.Controls.Add(Me.Label21)
        Me.grbRekv.Controls.Add(Me.tbDATE_LOG)
        Me.grbRekv.Controls.Add(Me.Label18)
        Me.grbRekv.Controls.Add(Me.Label8)
        Me.grbRekv.Controls.Add(Me.Label9)
        Me.grbRekv.Controls.Add(Me.Label10)
        Me.grbRekv.Controls.Add(Me.cmbDIRECTION_LOG)
        Me.grbRekv.Controls.Add(Me.tbNUMBER_LOG)
        Me.grbRekv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grbRekv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbRekv.Location = New System.Drawing.Point(8, 363)
        Me.grbRekv.Name = "grbRekv"
        Me.grbRekv.Size = New System.Drawing.Size(664, 143)
        Me.grbRekv.TabIndex = 11
        Me.grbRekv.TabStop = False
        Me.grbRekv.Text = "Реквизиты документа"
        '
        'cmbNAME_DOC
        '
        Me.cmbNAME_DOC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNAME_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbNAME_DOC.Location = New System.Drawing.Point(176, 65)
        Me.cmbNAME_DOC.MaxLength = 1000
        Me.cmbNAME_DOC.Name = "cmbNAME_DOC"
        Me.cmbNAME_DOC.Size = New System.Drawing.Size(480, 21)
        Me.cmbNAME_DOC.TabIndex = 17
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 66)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(162, 20)
        Me.Label14.TabIndex = 110
        Me.Label14.Text = "Наименование документа"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFORMAT_DOC
        '
        Me.cmbFORMAT_DOC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFORMAT_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFORMAT_DOC.Location = New System.Drawing.Point(499, 15)
        Me.cmbFORMAT_DOC.Name = "cmbFORMAT_DOC"
        Me.cmbFORMAT_DOC.Size = New System.Drawing.Size(157, 21)
        Me.cmbFORMAT_DOC.TabIndex = 13
        '
        'btnMonth_D_KONTR
        '
        Me.btnMonth_D_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMonth_D_KONTR.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_KONTR.Location = New System.Drawing.Point(634, 90)
        Me.btnMonth_D_KONTR.Name = "btnMonth_D_KONTR"
        Me.btnMonth_D_KONTR.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_KONTR.TabIndex = 21
        Me.btnMonth_D_KONTR.TabStop = False
        '
        'btnMonth_DATE_DEF_VIOLATION
        '
        Me.btnMonth_DATE_DEF_VIOLATION.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_DEF_VIOLATION.Location = New System.Drawing.Point(634, 39)
        Me.btnMonth_DATE_DEF_VIOLATION.Name = "btnMonth_DATE_DEF_VIOLATION"
        Me.btnMonth_DATE_DEF_VIOLATION.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATE_DEF_VIOLATION.TabIndex = 16
        Me.btnMonth_DATE_DEF_VIOLATION.TabStop = False
        '
        'tbDATE_DOC
        '
        Me.tbDATE_DOC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_DOC.Location = New System.Drawing.Point(499, 91)
        Me.tbDATE_DOC.MaxLength = 10
        Me.tbDATE_DOC.Name = "tbDATE_DOC"
        Me.tbDATE_DOC.Size = New System.Drawing.Size(129, 20)
        Me.tbDATE_DOC.TabIndex = 20
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(359, 91)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(134, 20)
        Me.Label36.TabIndex = 105
        Me.Label36.Text = "Дата документа"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNUMBER_DOC
        '
        Me.tbNUMBER_DOC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNUMBER_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUMBER_DOC.Location = New System.Drawing.Point(176, 91)
        Me.tbNUMBER_DOC.MaxLength = 100
        Me.tbNUMBER_DOC.Name = "tbNUMBER_DOC"
        Me.tbNUMBER_DOC.Size = New System.Drawing.Size(177, 20)
        Me.tbNUMBER_DOC.TabIndex = 19
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 91)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(162, 20)
        Me.Label34.TabIndex = 103
        Me.Label34.Text = "Номер документа"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM.Location = New System.Drawing.Point(176, 116)
        Me.tbPRIM.MaxLength = 1000
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(480, 20)
        Me.tbPRIM.TabIndex = 22
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 116)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(162, 20)
        Me.Label21.TabIndex = 98
        Me.Label21.Text = "Примечание"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_LOG
        '
        Me.tbDATE_LOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_LOG.Location = New System.Drawing.Point(499, 40)
        Me.tbDATE_LOG.MaxLength = 10
        Me.tbDATE_LOG.Name = "tbDATE_LOG"
        Me.tbDATE_LOG.Size = New System.Drawing.Size(129, 20)
        Me.tbDATE_LOG.TabIndex = 15
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(359, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(134, 20)
        Me.Label18.TabIndex = 97
        Me.Label18.Text = "Дата регистрации"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(359, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(134, 21)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "Формат документа "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(162, 21)
        Me.Label9.TabIndex = 93
        Me.Label9.Text = "Направление"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(162, 20)
        Me.Label10.TabIndex = 96
        Me.Label10.Text = "Регистрационный номер "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDIRECTION_LOG
        '
        Me.cmbDIRECTION_LOG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDIRECTION_LOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbDIRECTION_LOG.Location = New System.Drawing.Point(176, 15)
        Me.cmbDIRECTION_LOG.Name = "cmbDIRECTION_LOG"
        Me.cmbDIRECTION_LOG.Size = New System.Drawing.Size(178, 21)
        Me.cmbDIRECTION_LOG.TabIndex = 12
        '
        'tbNUMBER_LOG
        '
        Me.tbNUMBER_LOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUMBER_LOG.Location = New System.Drawing.Point(176, 40)
        Me.tbNUMBER_LOG.MaxLength = 50
        Me.tbNUMBER_LOG.Name = "tbNUMBER_LOG"
        Me.tbNUMBER_LOG.Size = New System.Drawing.Size(177, 20)
        Me.tbNUMBER_LOG.TabIndex = 14
        '
        'grbResident
        '
        Me.grbResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbResident.Controls.Add(Me.Label7)
        Me.grbResident.Controls.Add(Me.btnFindG)
        Me.grbResident.Controls.Add(Me.cmbGroups)
        Me.grbResident.Controls.Add(Me.Label5)
        Me.grbResident.Controls.Add(Me.btnFindResident)
        Me.grbResident.Controls.Add(Me.cmbResidents)
        Me.grbResident.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grbResident.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbResident.Location = New System.Drawing.Point(8, 32)
        Me.grbResident.Name = "grbResident"
        Me.grbResident.Size = New System.Drawing.Size(664, 72)
        Me.grbResident.TabIndex = 3
        Me.grbResident.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(162, 21)
        Me.Label7.TabIndex = 140
        Me.Label7.Text = "Клиент Банка"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(631, 12)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 5
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(176, 13)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(449, 21)
        Me.cmbGroups.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(162, 21)
        Me.Label5.TabIndex = 138
        Me.Label5.Text = "Группа Клиентов Банка"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(631, 40)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 7
        Me.btnFindResident.TabStop = False
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(176, 41)
        Me.cmbResidents.MaxLength = 300
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(449, 21)
        Me.cmbResidents.TabIndex = 6
        '
        'tabGRAFIC_FILES
        '
        Me.tabGRAFIC_FILES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabGRAFIC_FILES.Controls.Add(Me.gbPathToFile)
        Me.tabGRAFIC_FILES.Controls.Add(Me.gbGrafic_Files)
        Me.tabGRAFIC_FILES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabGRAFIC_FILES.Location = New System.Drawing.Point(4, 36)
        Me.tabGRAFIC_FILES.Name = "tabGRAFIC_FILES"
        Me.tabGRAFIC_FILES.Padding = New System.Windows.Forms.Padding(1)
        Me.tabGRAFIC_FILES.Size = New System.Drawing.Size(696, 581)
        Me.tabGRAFIC_FILES.TabIndex = 1
        Me.tabGRAFIC_FILES.Text = "2. Сведения об электронных копиях документа"
        Me.tabGRAFIC_FILES.ToolTipText = " Сведения об электронных копиях документа"
        Me.tabGRAFIC_FILES.Visible = False
        '
        'gbPathToFile
        '
        Me.gbPathToFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPathToFile.Controls.Add(Me.BtnFind)
        Me.gbPathToFile.Controls.Add(Me.tbPathToFile)
        Me.gbPathToFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPathToFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPathToFile.Location = New System.Drawing.Point(6, 519)
        Me.gbPathToFile.Name = "gbPathToFile"
        Me.gbPathToFile.Size = New System.Drawing.Size(684, 49)
        Me.gbPathToFile.TabIndex = 7
        Me.gbPathToFile.TabStop = False
        Me.gbPathToFile.Text = "Полный путь к файлу документа (указывается, в случае отсутствия информации о Кли" & _
    "енте Банка)"
        '
        'BtnFind
        '
        Me.BtnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFind.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFind.Location = New System.Drawing.Point(644, 18)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(32, 22)
        Me.BtnFind.TabIndex = 9
        Me.BtnFind.TabStop = False
        Me.BtnFind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPathToFile
        '
        Me.tbPathToFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToFile.Location = New System.Drawing.Point(6, 19)
        Me.tbPathToFile.Name = "tbPathToFile"
        Me.tbPathToFile.ReadOnly = True
        Me.tbPathToFile.Size = New System.Drawing.Size(632, 20)
        Me.tbPathToFile.TabIndex = 8
        '
        'gbGrafic_Files
        '
        Me.gbGrafic_Files.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbGrafic_Files.Controls.Add(Me.GridGraficFiles)
        Me.gbGrafic_Files.Controls.Add(Me.btnDeleteGF)
        Me.gbGrafic_Files.Controls.Add(Me.btnEditGF)
        Me.gbGrafic_Files.Controls.Add(Me.btnAddGF)
        Me.gbGrafic_Files.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbGrafic_Files.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbGrafic_Files.Location = New System.Drawing.Point(4, 4)
        Me.gbGrafic_Files.Name = "gbGrafic_Files"
        Me.gbGrafic_Files.Size = New System.Drawing.Size(684, 509)
        Me.gbGrafic_Files.TabIndex = 1
        Me.gbGrafic_Files.TabStop = False
        Me.gbGrafic_Files.Text = "Список электронных копий документов"
        '
        'GridGraficFiles
        '
        Me.GridGraficFiles.AllowUserToAddRows = False
        Me.GridGraficFiles.AllowUserToDeleteRows = False
        Me.GridGraficFiles.AllowUserToOrderColumns = True
        Me.GridGraficFiles.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridGraficFiles.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridGraficFiles.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridGraficFiles.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridGraficFiles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridGraficFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridGraficFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PR_CLOSE, Me.PR_LOAD, Me.RESIDENT_ID, Me.FILES_ID, Me.NAME_DOC, Me.REFERS_DOCUMENT_NAME, Me.TYPE_SAVE_NAME, Me.NAME_PATH_URL, Me.PRIM, Me.U_ISB_ID, Me.TYPE_SAVE})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridGraficFiles.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridGraficFiles.Legend = Nothing
        Me.GridGraficFiles.Location = New System.Drawing.Point(7, 19)
        Me.GridGraficFiles.Name = "GridGraficFiles"
        Me.GridGraficFiles.ReadOnly = True
        Me.GridGraficFiles.RowHeadersVisible = False
        Me.GridGraficFiles.RowHeadersWidth = 45
        Me.GridGraficFiles.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridGraficFiles.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridGraficFiles.RowTemplate.Height = 19
        Me.GridGraficFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridGraficFiles.Size = New System.Drawing.Size(633, 481)
        Me.GridGraficFiles.TabIndex = 6
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CLOSE.ColumnHeaderVisible = False
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.NullValue = Nothing
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle5
        Me.PR_CLOSE.HeaderText = "Закрыт для редактирования"
        Me.PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
        Me.PR_CLOSE.Name = "PR_CLOSE"
        Me.PR_CLOSE.ReadOnly = True
        Me.PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_CLOSE.Width = 30
        '
        'PR_LOAD
        '
        Me.PR_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_LOAD.ColumnHeaderVisible = False
        Me.PR_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.NullValue = Nothing
        Me.PR_LOAD.DefaultCellStyle = DataGridViewCellStyle6
        Me.PR_LOAD.HeaderText = "Загружен из АБС"
        Me.PR_LOAD.Image = My.Resources.Resources.img_Load_16x16
        Me.PR_LOAD.Name = "PR_LOAD"
        Me.PR_LOAD.ReadOnly = True
        Me.PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_LOAD.Width = 30
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'FILES_ID
        '
        Me.FILES_ID.AllowUserToSee = False
        Me.FILES_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILES_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILES_ID.DataPropertyName = "FILES_ID"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILES_ID.DefaultCellStyle = DataGridViewCellStyle8
        Me.FILES_ID.HeaderText = "FILES_ID"
        Me.FILES_ID.IsPrimaryKey = True
        Me.FILES_ID.Name = "FILES_ID"
        Me.FILES_ID.ReadOnly = True
        Me.FILES_ID.Visible = False
        '
        'NAME_DOC
        '
        Me.NAME_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_DOC.DataPropertyName = "NAME_DOC"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_DOC.DefaultCellStyle = DataGridViewCellStyle9
        Me.NAME_DOC.HeaderText = "Вид документа"
        Me.NAME_DOC.Name = "NAME_DOC"
        Me.NAME_DOC.ReadOnly = True
        Me.NAME_DOC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NAME_DOC.Width = 200
        '
        'REFERS_DOCUMENT_NAME
        '
        Me.REFERS_DOCUMENT_NAME.DataPropertyName = "REFERS_DOCUMENT_NAME"
        Me.REFERS_DOCUMENT_NAME.HeaderText = "Документ в АСВКБ"
        Me.REFERS_DOCUMENT_NAME.Name = "REFERS_DOCUMENT_NAME"
        Me.REFERS_DOCUMENT_NAME.ReadOnly = True
        Me.REFERS_DOCUMENT_NAME.Width = 300
        '
        'TYPE_SAVE_NAME
        '
        Me.TYPE_SAVE_NAME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TYPE_SAVE_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TYPE_SAVE_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE_SAVE_NAME.DataPropertyName = "TYPE_SAVE_NAME"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TYPE_SAVE_NAME.DefaultCellStyle = DataGridViewCellStyle10
        Me.TYPE_SAVE_NAME.HeaderText = "Способ хранения документа"
        Me.TYPE_SAVE_NAME.Name = "TYPE_SAVE_NAME"
        Me.TYPE_SAVE_NAME.ReadOnly = True
        Me.TYPE_SAVE_NAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TYPE_SAVE_NAME.Width = 140
        '
        'NAME_PATH_URL
        '
        Me.NAME_PATH_URL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_PATH_URL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_PATH_URL.DataPropertyName = "NAME_PATH_URL"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_PATH_URL.DefaultCellStyle = DataGridViewCellStyle11
        Me.NAME_PATH_URL.HeaderText = "Наименование документа (ссылка на документ)"
        Me.NAME_PATH_URL.Name = "NAME_PATH_URL"
        Me.NAME_PATH_URL.ReadOnly = True
        Me.NAME_PATH_URL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NAME_PATH_URL.Width = 330
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle12
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 210
        '
        'U_ISB_ID
        '
        Me.U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle13
        Me.U_ISB_ID.HeaderText = "Уникальный идентификатор документа"
        Me.U_ISB_ID.Name = "U_ISB_ID"
        Me.U_ISB_ID.ReadOnly = True
        Me.U_ISB_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.U_ISB_ID.Width = 179
        '
        'TYPE_SAVE
        '
        Me.TYPE_SAVE.AllowUserToSee = False
        Me.TYPE_SAVE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_SAVE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE_SAVE.DataPropertyName = "TYPE_SAVE"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_SAVE.DefaultCellStyle = DataGridViewCellStyle14
        Me.TYPE_SAVE.HeaderText = "TYPE_SAVE"
        Me.TYPE_SAVE.Name = "TYPE_SAVE"
        Me.TYPE_SAVE.ReadOnly = True
        Me.TYPE_SAVE.Visible = False
        '
        'btnDeleteGF
        '
        Me.btnDeleteGF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteGF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteGF.Enabled = False
        Me.btnDeleteGF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteGF.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteGF.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDeleteGF.Location = New System.Drawing.Point(646, 77)
        Me.btnDeleteGF.Name = "btnDeleteGF"
        Me.btnDeleteGF.Size = New System.Drawing.Size(32, 23)
        Me.btnDeleteGF.TabIndex = 5
        Me.btnDeleteGF.TabStop = False
        '
        'btnEditGF
        '
        Me.btnEditGF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditGF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditGF.Enabled = False
        Me.btnEditGF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditGF.ForeColor = System.Drawing.Color.Black
        Me.btnEditGF.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditGF.Location = New System.Drawing.Point(646, 48)
        Me.btnEditGF.Name = "btnEditGF"
        Me.btnEditGF.Size = New System.Drawing.Size(32, 23)
        Me.btnEditGF.TabIndex = 4
        Me.btnEditGF.TabStop = False
        '
        'btnAddGF
        '
        Me.btnAddGF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddGF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddGF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddGF.ForeColor = System.Drawing.Color.Black
        Me.btnAddGF.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddGF.Location = New System.Drawing.Point(646, 19)
        Me.btnAddGF.Name = "btnAddGF"
        Me.btnAddGF.Size = New System.Drawing.Size(32, 23)
        Me.btnAddGF.TabIndex = 3
        Me.btnAddGF.TabStop = False
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "folder_3987.ico")
        Me.ImageList3.Images.SetKeyName(1, "FindDir.ICO")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        '
        'FrmLOG_IN_OUTD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(720, 657)
        Me.Controls.Add(Me.tabLOG_IN_OUT_D)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.BtnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "FrmLOG_IN_OUTD"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Журнал регистрации входящих и исходящих документов валютного контроля"
        Me.tabLOG_IN_OUT_D.ResumeLayout(False)
        Me.tabINFO.ResumeLayout(False)
        Me.tbINFO.ResumeLayout(False)
        Me.tbINFO.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.gbDocForReference.ResumeLayout(False)
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbRekv.ResumeLayout(False)
        Me.grbRekv.PerformLayout()
        Me.grbResident.ResumeLayout(False)
        Me.tabGRAFIC_FILES.ResumeLayout(False)
        Me.gbPathToFile.ResumeLayout(False)
        Me.gbPathToFile.PerformLayout()
        Me.gbGrafic_Files.ResumeLayout(False)
        CType(Me.GridGraficFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

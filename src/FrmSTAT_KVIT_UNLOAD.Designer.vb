<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSTAT_KVIT_UNLOAD
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSTAT_KVIT_UNLOAD))
        Me.Gb = New System.Windows.Forms.GroupBox()
        Me.btnMonth_D_LOAD_FROM_FTS_PO = New System.Windows.Forms.Button()
        Me.tbD_LOAD_FROM_FTS_PO = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnMonth_D_LOAD_FROM_FTS_C = New System.Windows.Forms.Button()
        Me.tbD_LOAD_FROM_FTS_C = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkNoARJ = New System.Windows.Forms.CheckBox()
        Me.btnFiltr = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnMonth_D_ESSF_PO = New System.Windows.Forms.Button()
        Me.btnMonth_D_ESSF_C = New System.Windows.Forms.Button()
        Me.tbD_ESSF_PO = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbD_ESSF_C = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbSTATUS_CHECK = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbREZ_ESSF = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grbGrid = New System.Windows.Forms.GroupBox()
        Me.LbES = New System.Windows.Forms.Label()
        Me.LbCount = New System.Windows.Forms.Label()
        Me.gridES = New BCCAS.Data.GridView()
        Me.STAT_ARJ_FTS_DETAILS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_FILE = New BCCAS.Data.GridViewImageColumn()
        Me.STAT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_ESSF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NFILE_ESSF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REZ_ESSF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_LOAD_FROM_FTS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_FILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJFILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_F = New BCCAS.Data.GridViewTextBoxColumn()
        Me.STATUS_CHECK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.pbKVIT = New System.Windows.Forms.ProgressBar()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.tbPathToKVIT = New System.Windows.Forms.TextBox()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnProtokol = New System.Windows.Forms.Button()
        Me.Gb.SuspendLayout()
        Me.grbGrid.SuspendLayout()
        CType(Me.gridES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Gb
        '
        Me.Gb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Gb.Controls.Add(Me.btnMonth_D_LOAD_FROM_FTS_PO)
        Me.Gb.Controls.Add(Me.tbD_LOAD_FROM_FTS_PO)
        Me.Gb.Controls.Add(Me.Label5)
        Me.Gb.Controls.Add(Me.btnMonth_D_LOAD_FROM_FTS_C)
        Me.Gb.Controls.Add(Me.tbD_LOAD_FROM_FTS_C)
        Me.Gb.Controls.Add(Me.Label4)
        Me.Gb.Controls.Add(Me.Label1)
        Me.Gb.Controls.Add(Me.chkNoARJ)
        Me.Gb.Controls.Add(Me.btnFiltr)
        Me.Gb.Controls.Add(Me.btnClear)
        Me.Gb.Controls.Add(Me.btnMonth_D_ESSF_PO)
        Me.Gb.Controls.Add(Me.btnMonth_D_ESSF_C)
        Me.Gb.Controls.Add(Me.tbD_ESSF_PO)
        Me.Gb.Controls.Add(Me.Label10)
        Me.Gb.Controls.Add(Me.tbD_ESSF_C)
        Me.Gb.Controls.Add(Me.Label9)
        Me.Gb.Controls.Add(Me.Label3)
        Me.Gb.Controls.Add(Me.cmbSTATUS_CHECK)
        Me.Gb.Controls.Add(Me.Label2)
        Me.Gb.Controls.Add(Me.cmbREZ_ESSF)
        Me.Gb.Controls.Add(Me.Label6)
        Me.Gb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Gb.Location = New System.Drawing.Point(12, 4)
        Me.Gb.Name = "Gb"
        Me.Gb.Size = New System.Drawing.Size(689, 181)
        Me.Gb.TabIndex = 0
        Me.Gb.TabStop = False
        Me.Gb.Text = "Условия отбора информации "
        '
        'btnMonth_D_LOAD_FROM_FTS_PO
        '
        Me.btnMonth_D_LOAD_FROM_FTS_PO.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_LOAD_FROM_FTS_PO.Location = New System.Drawing.Point(531, 44)
        Me.btnMonth_D_LOAD_FROM_FTS_PO.Name = "btnMonth_D_LOAD_FROM_FTS_PO"
        Me.btnMonth_D_LOAD_FROM_FTS_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_LOAD_FROM_FTS_PO.TabIndex = 143
        Me.btnMonth_D_LOAD_FROM_FTS_PO.TabStop = False
        '
        'tbD_LOAD_FROM_FTS_PO
        '
        Me.tbD_LOAD_FROM_FTS_PO.Location = New System.Drawing.Point(405, 45)
        Me.tbD_LOAD_FROM_FTS_PO.MaxLength = 10
        Me.tbD_LOAD_FROM_FTS_PO.Name = "tbD_LOAD_FROM_FTS_PO"
        Me.tbD_LOAD_FROM_FTS_PO.Size = New System.Drawing.Size(120, 20)
        Me.tbD_LOAD_FROM_FTS_PO.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(376, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 20)
        Me.Label5.TabIndex = 141
        Me.Label5.Text = "по"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMonth_D_LOAD_FROM_FTS_C
        '
        Me.btnMonth_D_LOAD_FROM_FTS_C.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_LOAD_FROM_FTS_C.Location = New System.Drawing.Point(341, 44)
        Me.btnMonth_D_LOAD_FROM_FTS_C.Name = "btnMonth_D_LOAD_FROM_FTS_C"
        Me.btnMonth_D_LOAD_FROM_FTS_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_LOAD_FROM_FTS_C.TabIndex = 140
        Me.btnMonth_D_LOAD_FROM_FTS_C.TabStop = False
        '
        'tbD_LOAD_FROM_FTS_C
        '
        Me.tbD_LOAD_FROM_FTS_C.Location = New System.Drawing.Point(217, 45)
        Me.tbD_LOAD_FROM_FTS_C.MaxLength = 10
        Me.tbD_LOAD_FROM_FTS_C.Name = "tbD_LOAD_FROM_FTS_C"
        Me.tbD_LOAD_FROM_FTS_C.Size = New System.Drawing.Size(120, 20)
        Me.tbD_LOAD_FROM_FTS_C.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(195, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 20)
        Me.Label4.TabIndex = 138
        Me.Label4.Text = "с"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(182, 20)
        Me.Label1.TabIndex = 137
        Me.Label1.Text = "Дата последней загрузки ЭС"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkNoARJ
        '
        Me.chkNoARJ.BackColor = System.Drawing.Color.Silver
        Me.chkNoARJ.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNoARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkNoARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoARJ.Location = New System.Drawing.Point(8, 122)
        Me.chkNoARJ.Name = "chkNoARJ"
        Me.chkNoARJ.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.chkNoARJ.Size = New System.Drawing.Size(417, 20)
        Me.chkNoARJ.TabIndex = 7
        Me.chkNoARJ.Text = "Квитанции, не включенные в архивный файл"
        Me.chkNoARJ.UseVisualStyleBackColor = False
        '
        'btnFiltr
        '
        Me.btnFiltr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFiltr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFiltr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFiltr.Location = New System.Drawing.Point(509, 151)
        Me.btnFiltr.Name = "btnFiltr"
        Me.btnFiltr.Size = New System.Drawing.Size(170, 23)
        Me.btnFiltr.TabIndex = 9
        Me.btnFiltr.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(6, 151)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(174, 23)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'btnMonth_D_ESSF_PO
        '
        Me.btnMonth_D_ESSF_PO.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_ESSF_PO.Location = New System.Drawing.Point(531, 17)
        Me.btnMonth_D_ESSF_PO.Name = "btnMonth_D_ESSF_PO"
        Me.btnMonth_D_ESSF_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_ESSF_PO.TabIndex = 8
        Me.btnMonth_D_ESSF_PO.TabStop = False
        '
        'btnMonth_D_ESSF_C
        '
        Me.btnMonth_D_ESSF_C.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_ESSF_C.Location = New System.Drawing.Point(341, 17)
        Me.btnMonth_D_ESSF_C.Name = "btnMonth_D_ESSF_C"
        Me.btnMonth_D_ESSF_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_ESSF_C.TabIndex = 6
        Me.btnMonth_D_ESSF_C.TabStop = False
        '
        'tbD_ESSF_PO
        '
        Me.tbD_ESSF_PO.Location = New System.Drawing.Point(405, 18)
        Me.tbD_ESSF_PO.MaxLength = 10
        Me.tbD_ESSF_PO.Name = "tbD_ESSF_PO"
        Me.tbD_ESSF_PO.Size = New System.Drawing.Size(120, 20)
        Me.tbD_ESSF_PO.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(376, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 135
        Me.Label10.Text = "по"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_ESSF_C
        '
        Me.tbD_ESSF_C.Location = New System.Drawing.Point(217, 18)
        Me.tbD_ESSF_C.MaxLength = 10
        Me.tbD_ESSF_C.Name = "tbD_ESSF_C"
        Me.tbD_ESSF_C.Size = New System.Drawing.Size(120, 20)
        Me.tbD_ESSF_C.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(195, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 20)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "с"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(182, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Дата создания файла ЭС"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSTATUS_CHECK
        '
        Me.cmbSTATUS_CHECK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSTATUS_CHECK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSTATUS_CHECK.Location = New System.Drawing.Point(431, 97)
        Me.cmbSTATUS_CHECK.Name = "cmbSTATUS_CHECK"
        Me.cmbSTATUS_CHECK.Size = New System.Drawing.Size(248, 21)
        Me.cmbSTATUS_CHECK.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(417, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Статус архивного файла с квитанциями о принятии (непринятии) ЭС"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbREZ_ESSF
        '
        Me.cmbREZ_ESSF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbREZ_ESSF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbREZ_ESSF.Location = New System.Drawing.Point(197, 71)
        Me.cmbREZ_ESSF.Name = "cmbREZ_ESSF"
        Me.cmbREZ_ESSF.Size = New System.Drawing.Size(482, 21)
        Me.cmbREZ_ESSF.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(182, 20)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Результат обработки ЭС"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grbGrid
        '
        Me.grbGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbGrid.Controls.Add(Me.LbES)
        Me.grbGrid.Controls.Add(Me.LbCount)
        Me.grbGrid.Controls.Add(Me.gridES)
        Me.grbGrid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbGrid.Location = New System.Drawing.Point(12, 245)
        Me.grbGrid.Name = "grbGrid"
        Me.grbGrid.Size = New System.Drawing.Size(689, 346)
        Me.grbGrid.TabIndex = 10
        Me.grbGrid.TabStop = False
        '
        'LbES
        '
        Me.LbES.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbES.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbES.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbES.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbES.Location = New System.Drawing.Point(84, 328)
        Me.LbES.Name = "LbES"
        Me.LbES.Size = New System.Drawing.Size(596, 15)
        Me.LbES.TabIndex = 32
        Me.LbES.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(8, 328)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(73, 15)
        Me.LbCount.TabIndex = 30
        Me.LbCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gridES
        '
        Me.gridES.AllowUserToAddRows = False
        Me.gridES.AllowUserToChooseRows = True
        Me.gridES.AllowUserToDeleteRows = False
        Me.gridES.AllowUserToOrderColumns = True
        Me.gridES.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridES.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridES.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridES.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridES.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridES.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridES.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STAT_ARJ_FTS_DETAILS_ID, Me.KVIT_FILE, Me.STAT_ID, Me.D_ESSF, Me.NFILE_ESSF, Me.REZ_ESSF, Me.D_LOAD_FROM_FTS, Me.KVIT_FILENAME, Me.KVIT, Me.ARJFILENAME, Me.DATE_F, Me.STATUS_CHECK})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridES.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridES.Legend = Nothing
        Me.gridES.Location = New System.Drawing.Point(8, 19)
        Me.gridES.Name = "gridES"
        Me.gridES.ReadOnly = True
        Me.gridES.RowHeadersVisible = False
        Me.gridES.RowHeadersWidth = 25
        Me.gridES.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridES.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridES.RowTemplate.Height = 19
        Me.gridES.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridES.Size = New System.Drawing.Size(671, 304)
        Me.gridES.TabIndex = 11
        Me.gridES.TabStop = False
        '
        'STAT_ARJ_FTS_DETAILS_ID
        '
        Me.STAT_ARJ_FTS_DETAILS_ID.AllowUserToSee = False
        Me.STAT_ARJ_FTS_DETAILS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STAT_ARJ_FTS_DETAILS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STAT_ARJ_FTS_DETAILS_ID.DataPropertyName = "STAT_ARJ_FTS_DETAILS_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STAT_ARJ_FTS_DETAILS_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.STAT_ARJ_FTS_DETAILS_ID.HeaderText = "STAT_ARJ_FTS_DETAILS_ID"
        Me.STAT_ARJ_FTS_DETAILS_ID.IsPrimaryKey = True
        Me.STAT_ARJ_FTS_DETAILS_ID.Name = "STAT_ARJ_FTS_DETAILS_ID"
        Me.STAT_ARJ_FTS_DETAILS_ID.ReadOnly = True
        Me.STAT_ARJ_FTS_DETAILS_ID.Visible = False
        Me.STAT_ARJ_FTS_DETAILS_ID.Width = 115
        '
        'KVIT_FILE
        '
        Me.KVIT_FILE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KVIT_FILE.DataPropertyName = "KVIT_FILE"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.NullValue = Nothing
        Me.KVIT_FILE.DefaultCellStyle = DataGridViewCellStyle6
        Me.KVIT_FILE.HeaderText = "KVIT_FILE"
        Me.KVIT_FILE.Name = "KVIT_FILE"
        Me.KVIT_FILE.ReadOnly = True
        Me.KVIT_FILE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.KVIT_FILE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.KVIT_FILE.Visible = False
        '
        'STAT_ID
        '
        Me.STAT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STAT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STAT_ID.DataPropertyName = "STAT_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STAT_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.STAT_ID.HeaderText = "Порядковый номер ЭС"
        Me.STAT_ID.Name = "STAT_ID"
        Me.STAT_ID.ReadOnly = True
        Me.STAT_ID.Width = 90
        '
        'D_ESSF
        '
        Me.D_ESSF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_ESSF.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_ESSF.DataPropertyName = "D_ESSF"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "dd.MM.yyyy"
        Me.D_ESSF.DefaultCellStyle = DataGridViewCellStyle8
        Me.D_ESSF.HeaderText = "Дата создания файла ЭС"
        Me.D_ESSF.Name = "D_ESSF"
        Me.D_ESSF.ReadOnly = True
        Me.D_ESSF.Width = 80
        '
        'NFILE_ESSF
        '
        Me.NFILE_ESSF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NFILE_ESSF.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NFILE_ESSF.DataPropertyName = "NFILE_ESSF"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NFILE_ESSF.DefaultCellStyle = DataGridViewCellStyle9
        Me.NFILE_ESSF.HeaderText = "Наименование файла ЭС"
        Me.NFILE_ESSF.Name = "NFILE_ESSF"
        Me.NFILE_ESSF.ReadOnly = True
        Me.NFILE_ESSF.Width = 340
        '
        'REZ_ESSF
        '
        Me.REZ_ESSF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REZ_ESSF.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REZ_ESSF.DataPropertyName = "REZ_ESSF"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REZ_ESSF.DefaultCellStyle = DataGridViewCellStyle10
        Me.REZ_ESSF.HeaderText = "Результат обработки ЭС"
        Me.REZ_ESSF.Name = "REZ_ESSF"
        Me.REZ_ESSF.ReadOnly = True
        Me.REZ_ESSF.Width = 110
        '
        'D_LOAD_FROM_FTS
        '
        Me.D_LOAD_FROM_FTS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_LOAD_FROM_FTS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_LOAD_FROM_FTS.DataPropertyName = "D_LOAD_FROM_FTS"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        Me.D_LOAD_FROM_FTS.DefaultCellStyle = DataGridViewCellStyle11
        Me.D_LOAD_FROM_FTS.HeaderText = "Дата последней загрузки ЭС"
        Me.D_LOAD_FROM_FTS.Name = "D_LOAD_FROM_FTS"
        Me.D_LOAD_FROM_FTS.ReadOnly = True
        Me.D_LOAD_FROM_FTS.Width = 80
        '
        'KVIT_FILENAME
        '
        Me.KVIT_FILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_FILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_FILENAME.DataPropertyName = "KVIT_FILENAME"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_FILENAME.DefaultCellStyle = DataGridViewCellStyle12
        Me.KVIT_FILENAME.HeaderText = "Наименование файла c квитанцией о принятии/непринятии ЭС"
        Me.KVIT_FILENAME.Name = "KVIT_FILENAME"
        Me.KVIT_FILENAME.ReadOnly = True
        Me.KVIT_FILENAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KVIT_FILENAME.Width = 340
        '
        'KVIT
        '
        Me.KVIT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT.DataPropertyName = "KVIT"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT.DefaultCellStyle = DataGridViewCellStyle13
        Me.KVIT.HeaderText = "Наличие файла с квитанцией о принятии (непринятии) ЭС в базе данных"
        Me.KVIT.Name = "KVIT"
        Me.KVIT.ReadOnly = True
        Me.KVIT.Width = 80
        '
        'ARJFILENAME
        '
        Me.ARJFILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ARJFILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ARJFILENAME.DataPropertyName = "ARJFILENAME"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ARJFILENAME.DefaultCellStyle = DataGridViewCellStyle14
        Me.ARJFILENAME.HeaderText = "Имя архивного файла УБ с квитанциями о принятии (непринятии) ЭС"
        Me.ARJFILENAME.Name = "ARJFILENAME"
        Me.ARJFILENAME.ReadOnly = True
        Me.ARJFILENAME.Width = 200
        '
        'DATE_F
        '
        Me.DATE_F.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_F.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_F.DataPropertyName = "DATE_F"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "dd.MM.yyyy"
        Me.DATE_F.DefaultCellStyle = DataGridViewCellStyle15
        Me.DATE_F.HeaderText = "Дата формирования архивного файла УБ с квитанциями о принятии (непринятии) ЭС"
        Me.DATE_F.Name = "DATE_F"
        Me.DATE_F.ReadOnly = True
        Me.DATE_F.Width = 120
        '
        'STATUS_CHECK
        '
        Me.STATUS_CHECK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STATUS_CHECK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STATUS_CHECK.DataPropertyName = "STATUS_CHECK"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STATUS_CHECK.DefaultCellStyle = DataGridViewCellStyle16
        Me.STATUS_CHECK.HeaderText = "Статус архивного файла УБ с квитанциями о принятии (непринятии) ЭС"
        Me.STATUS_CHECK.Name = "STATUS_CHECK"
        Me.STATUS_CHECK.ReadOnly = True
        Me.STATUS_CHECK.Width = 110
        '
        'pbKVIT
        '
        Me.pbKVIT.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbKVIT.Location = New System.Drawing.Point(0, 627)
        Me.pbKVIT.Name = "pbKVIT"
        Me.pbKVIT.Size = New System.Drawing.Size(713, 23)
        Me.pbKVIT.TabIndex = 10
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRun.Enabled = False
        Me.btnRun.Location = New System.Drawing.Point(11, 597)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(241, 23)
        Me.btnRun.TabIndex = 16
        Me.btnRun.Text = "Выгрузить квитанции(ю) из базы данных"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(502, 597)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(200, 23)
        Me.BtnExit.TabIndex = 17
        Me.BtnExit.Text = "Закрыть"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.tbPathToKVIT)
        Me.GroupBox6.Controls.Add(Me.BtnFolderBrowser)
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(12, 191)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(689, 48)
        Me.GroupBox6.TabIndex = 10
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Путь к каталогу для выгрузки из базы данных квитанций(и) о принятии (непринятии) " &
    "ЭС "
        '
        'tbPathToKVIT
        '
        Me.tbPathToKVIT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToKVIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPathToKVIT.Location = New System.Drawing.Point(8, 19)
        Me.tbPathToKVIT.Name = "tbPathToKVIT"
        Me.tbPathToKVIT.ReadOnly = True
        Me.tbPathToKVIT.Size = New System.Drawing.Size(639, 20)
        Me.tbPathToKVIT.TabIndex = 14
        Me.tbPathToKVIT.TabStop = False
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = Global.ELSANOR.My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(653, 18)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 15
        Me.BtnFolderBrowser.TabStop = False
        Me.BtnFolderBrowser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnProtokol
        '
        Me.btnProtokol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProtokol.Location = New System.Drawing.Point(258, 597)
        Me.btnProtokol.Name = "btnProtokol"
        Me.btnProtokol.Size = New System.Drawing.Size(139, 23)
        Me.btnProtokol.TabIndex = 37
        Me.btnProtokol.Text = "Просмотреть протокол"
        Me.btnProtokol.Visible = False
        '
        'FrmSTAT_KVIT_UNLOAD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(713, 650)
        Me.Controls.Add(Me.btnProtokol)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.pbKVIT)
        Me.Controls.Add(Me.grbGrid)
        Me.Controls.Add(Me.Gb)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(674, 496)
        Me.Name = "FrmSTAT_KVIT_UNLOAD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Список сформированных квитанций о принятии (непринятии) ЭС"
        Me.Gb.ResumeLayout(False)
        Me.Gb.PerformLayout()
        Me.grbGrid.ResumeLayout(False)
        CType(Me.gridES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Gb As System.Windows.Forms.GroupBox
    Friend WithEvents cmbREZ_ESSF As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grbGrid As System.Windows.Forms.GroupBox
    Friend WithEvents gridES As BCCAS.Data.GridView
    Friend WithEvents pbKVIT As System.Windows.Forms.ProgressBar
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbSTATUS_CHECK As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbD_ESSF_C As System.Windows.Forms.TextBox
    Friend WithEvents btnMonth_D_ESSF_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_ESSF_C As System.Windows.Forms.Button
    Friend WithEvents tbD_ESSF_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnFiltr As System.Windows.Forms.Button
    Friend WithEvents chkNoARJ As System.Windows.Forms.CheckBox
    Friend WithEvents btnMonth_D_LOAD_FROM_FTS_PO As System.Windows.Forms.Button
    Friend WithEvents tbD_LOAD_FROM_FTS_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnMonth_D_LOAD_FROM_FTS_C As System.Windows.Forms.Button
    Friend WithEvents tbD_LOAD_FROM_FTS_C As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents tbPathToKVIT As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnProtokol As System.Windows.Forms.Button
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents LbES As System.Windows.Forms.Label
    Friend WithEvents STAT_ARJ_FTS_DETAILS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_FILE As BCCAS.Data.GridViewImageColumn
    Friend WithEvents STAT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_ESSF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NFILE_ESSF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents REZ_ESSF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_LOAD_FROM_FTS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_FILENAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ARJFILENAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_F As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents STATUS_CHECK As BCCAS.Data.GridViewTextBoxColumn
End Class

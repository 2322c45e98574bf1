<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmXmlDoc_1216_JOURNAL
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmXmlDoc_1216_JOURNAL))
        Me.gbARJ = New System.Windows.Forms.GroupBox()
        Me.txtNUM_ARJ_TO = New System.Windows.Forms.Label()
        Me.tbNUM_ARJ_END = New System.Windows.Forms.TextBox()
        Me.txtNUM_ARJ_FROM = New System.Windows.Forms.Label()
        Me.tbNUM_ARJ_BEG = New System.Windows.Forms.TextBox()
        Me.txtNUM_ARJ = New System.Windows.Forms.Label()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.cmbVBK_STATUS = New System.Windows.Forms.ComboBox()
        Me.txtES_STATUS = New System.Windows.Forms.Label()
        Me.cmbARJ_STATUS = New System.Windows.Forms.ComboBox()
        Me.txtDATE_F_TO = New System.Windows.Forms.Label()
        Me.dateSelectDATE_F_TO = New System.Windows.Forms.Button()
        Me.dateDATE_F_END = New System.Windows.Forms.TextBox()
        Me.txtDATE_F_FROM = New System.Windows.Forms.Label()
        Me.dateSelectDATE_F_FROM = New System.Windows.Forms.Button()
        Me.dateDATE_F_BEG = New System.Windows.Forms.TextBox()
        Me.txtDATE_F = New System.Windows.Forms.Label()
        Me.txtARJ_STATUS = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnDetails = New System.Windows.Forms.Button()
        Me.btnLoadKVIT = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtArjName = New System.Windows.Forms.Label()
        Me.txtCount = New System.Windows.Forms.Label()
        Me.gridARJ = New BCCAS.Data.GridView()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJ_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_F = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NUM_ARJ = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJ_FILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJ_FILEPATH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ARJ_STATUS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.COUNT_VBK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.COUNT_VBK_NO_KVIT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.COUNT_VBK_GOOD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COUNT_VBK_BAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COUNT_VBK_NO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COUNT_VBK_ERROR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FIO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOLGNOST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TELEFON = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UID_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.menuGridARJ = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.miDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.panelWhite = New System.Windows.Forms.Panel()
        Me.gbARJ.SuspendLayout()
        CType(Me.gridARJ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menuGridARJ.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbARJ
        '
        Me.gbARJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbARJ.Controls.Add(Me.txtNUM_ARJ_TO)
        Me.gbARJ.Controls.Add(Me.tbNUM_ARJ_END)
        Me.gbARJ.Controls.Add(Me.txtNUM_ARJ_FROM)
        Me.gbARJ.Controls.Add(Me.tbNUM_ARJ_BEG)
        Me.gbARJ.Controls.Add(Me.txtNUM_ARJ)
        Me.gbARJ.Controls.Add(Me.btnSelect)
        Me.gbARJ.Controls.Add(Me.btnClear)
        Me.gbARJ.Controls.Add(Me.cmbVBK_STATUS)
        Me.gbARJ.Controls.Add(Me.txtES_STATUS)
        Me.gbARJ.Controls.Add(Me.cmbARJ_STATUS)
        Me.gbARJ.Controls.Add(Me.txtDATE_F_TO)
        Me.gbARJ.Controls.Add(Me.dateSelectDATE_F_TO)
        Me.gbARJ.Controls.Add(Me.dateDATE_F_END)
        Me.gbARJ.Controls.Add(Me.txtDATE_F_FROM)
        Me.gbARJ.Controls.Add(Me.dateSelectDATE_F_FROM)
        Me.gbARJ.Controls.Add(Me.dateDATE_F_BEG)
        Me.gbARJ.Controls.Add(Me.txtDATE_F)
        Me.gbARJ.Controls.Add(Me.txtARJ_STATUS)
        Me.gbARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbARJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbARJ.Location = New System.Drawing.Point(8, 5)
        Me.gbARJ.Name = "gbARJ"
        Me.gbARJ.Size = New System.Drawing.Size(748, 165)
        Me.gbARJ.TabIndex = 0
        Me.gbARJ.TabStop = False
        Me.gbARJ.Text = "Условия отбора архивных файлов"
        '
        'txtNUM_ARJ_TO
        '
        Me.txtNUM_ARJ_TO.BackColor = System.Drawing.Color.Silver
        Me.txtNUM_ARJ_TO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNUM_ARJ_TO.ForeColor = System.Drawing.Color.Black
        Me.txtNUM_ARJ_TO.Location = New System.Drawing.Point(419, 48)
        Me.txtNUM_ARJ_TO.Name = "txtNUM_ARJ_TO"
        Me.txtNUM_ARJ_TO.Size = New System.Drawing.Size(26, 20)
        Me.txtNUM_ARJ_TO.TabIndex = 70
        Me.txtNUM_ARJ_TO.Text = "по"
        Me.txtNUM_ARJ_TO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbNUM_ARJ_END
        '
        Me.tbNUM_ARJ_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNUM_ARJ_END.Location = New System.Drawing.Point(450, 48)
        Me.tbNUM_ARJ_END.MaxLength = 3
        Me.tbNUM_ARJ_END.Name = "tbNUM_ARJ_END"
        Me.tbNUM_ARJ_END.Size = New System.Drawing.Size(115, 20)
        Me.tbNUM_ARJ_END.TabIndex = 3
        '
        'txtNUM_ARJ_FROM
        '
        Me.txtNUM_ARJ_FROM.BackColor = System.Drawing.Color.Silver
        Me.txtNUM_ARJ_FROM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNUM_ARJ_FROM.ForeColor = System.Drawing.Color.Black
        Me.txtNUM_ARJ_FROM.Location = New System.Drawing.Point(226, 48)
        Me.txtNUM_ARJ_FROM.Name = "txtNUM_ARJ_FROM"
        Me.txtNUM_ARJ_FROM.Size = New System.Drawing.Size(23, 20)
        Me.txtNUM_ARJ_FROM.TabIndex = 68
        Me.txtNUM_ARJ_FROM.Text = "с"
        Me.txtNUM_ARJ_FROM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbNUM_ARJ_BEG
        '
        Me.tbNUM_ARJ_BEG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNUM_ARJ_BEG.Location = New System.Drawing.Point(255, 48)
        Me.tbNUM_ARJ_BEG.MaxLength = 3
        Me.tbNUM_ARJ_BEG.Name = "tbNUM_ARJ_BEG"
        Me.tbNUM_ARJ_BEG.Size = New System.Drawing.Size(115, 20)
        Me.tbNUM_ARJ_BEG.TabIndex = 2
        '
        'txtNUM_ARJ
        '
        Me.txtNUM_ARJ.BackColor = System.Drawing.Color.Silver
        Me.txtNUM_ARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNUM_ARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNUM_ARJ.Location = New System.Drawing.Point(8, 48)
        Me.txtNUM_ARJ.Name = "txtNUM_ARJ"
        Me.txtNUM_ARJ.Size = New System.Drawing.Size(212, 20)
        Me.txtNUM_ARJ.TabIndex = 67
        Me.txtNUM_ARJ.Text = "№ п/п архивного файла за день"
        Me.txtNUM_ARJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(575, 134)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(168, 23)
        Me.btnSelect.TabIndex = 100
        Me.btnSelect.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(395, 134)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(168, 23)
        Me.btnClear.TabIndex = 101
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'cmbVBK_STATUS
        '
        Me.cmbVBK_STATUS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVBK_STATUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVBK_STATUS.FormattingEnabled = True
        Me.cmbVBK_STATUS.Items.AddRange(New Object() {"", "ВБК без заключения из ДФМиВК", "Сведения подтверждены", "Сведения не подтверждены", "ВБК отсутствует в ДФМиВК", "ВБК не соответствует формату и структуре"})
        Me.cmbVBK_STATUS.Location = New System.Drawing.Point(226, 98)
        Me.cmbVBK_STATUS.Name = "cmbVBK_STATUS"
        Me.cmbVBK_STATUS.Size = New System.Drawing.Size(516, 21)
        Me.cmbVBK_STATUS.TabIndex = 11
        '
        'txtES_STATUS
        '
        Me.txtES_STATUS.BackColor = System.Drawing.Color.Silver
        Me.txtES_STATUS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtES_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtES_STATUS.Location = New System.Drawing.Point(8, 98)
        Me.txtES_STATUS.Name = "txtES_STATUS"
        Me.txtES_STATUS.Size = New System.Drawing.Size(212, 21)
        Me.txtES_STATUS.TabIndex = 61
        Me.txtES_STATUS.Text = "Содержит ВБК с заключением"
        Me.txtES_STATUS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbARJ_STATUS
        '
        Me.cmbARJ_STATUS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbARJ_STATUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbARJ_STATUS.FormattingEnabled = True
        Me.cmbARJ_STATUS.Items.AddRange(New Object() {"", "Отправлен", "Обработан", "Не принят"})
        Me.cmbARJ_STATUS.Location = New System.Drawing.Point(226, 73)
        Me.cmbARJ_STATUS.Name = "cmbARJ_STATUS"
        Me.cmbARJ_STATUS.Size = New System.Drawing.Size(516, 21)
        Me.cmbARJ_STATUS.TabIndex = 10
        '
        'txtDATE_F_TO
        '
        Me.txtDATE_F_TO.BackColor = System.Drawing.Color.Silver
        Me.txtDATE_F_TO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDATE_F_TO.ForeColor = System.Drawing.Color.Black
        Me.txtDATE_F_TO.Location = New System.Drawing.Point(419, 23)
        Me.txtDATE_F_TO.Name = "txtDATE_F_TO"
        Me.txtDATE_F_TO.Size = New System.Drawing.Size(26, 20)
        Me.txtDATE_F_TO.TabIndex = 57
        Me.txtDATE_F_TO.Text = "по"
        Me.txtDATE_F_TO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dateSelectDATE_F_TO
        '
        Me.dateSelectDATE_F_TO.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectDATE_F_TO.Location = New System.Drawing.Point(571, 22)
        Me.dateSelectDATE_F_TO.Name = "dateSelectDATE_F_TO"
        Me.dateSelectDATE_F_TO.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectDATE_F_TO.TabIndex = 56
        Me.dateSelectDATE_F_TO.TabStop = False
        '
        'dateDATE_F_END
        '
        Me.dateDATE_F_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dateDATE_F_END.Location = New System.Drawing.Point(450, 23)
        Me.dateDATE_F_END.MaxLength = 10
        Me.dateDATE_F_END.Name = "dateDATE_F_END"
        Me.dateDATE_F_END.Size = New System.Drawing.Size(115, 20)
        Me.dateDATE_F_END.TabIndex = 1
        '
        'txtDATE_F_FROM
        '
        Me.txtDATE_F_FROM.BackColor = System.Drawing.Color.Silver
        Me.txtDATE_F_FROM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDATE_F_FROM.ForeColor = System.Drawing.Color.Black
        Me.txtDATE_F_FROM.Location = New System.Drawing.Point(226, 23)
        Me.txtDATE_F_FROM.Name = "txtDATE_F_FROM"
        Me.txtDATE_F_FROM.Size = New System.Drawing.Size(23, 20)
        Me.txtDATE_F_FROM.TabIndex = 54
        Me.txtDATE_F_FROM.Text = "с"
        Me.txtDATE_F_FROM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dateSelectDATE_F_FROM
        '
        Me.dateSelectDATE_F_FROM.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectDATE_F_FROM.Location = New System.Drawing.Point(376, 22)
        Me.dateSelectDATE_F_FROM.Name = "dateSelectDATE_F_FROM"
        Me.dateSelectDATE_F_FROM.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectDATE_F_FROM.TabIndex = 49
        Me.dateSelectDATE_F_FROM.TabStop = False
        '
        'dateDATE_F_BEG
        '
        Me.dateDATE_F_BEG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dateDATE_F_BEG.Location = New System.Drawing.Point(255, 23)
        Me.dateDATE_F_BEG.MaxLength = 10
        Me.dateDATE_F_BEG.Name = "dateDATE_F_BEG"
        Me.dateDATE_F_BEG.Size = New System.Drawing.Size(115, 20)
        Me.dateDATE_F_BEG.TabIndex = 0
        '
        'txtDATE_F
        '
        Me.txtDATE_F.BackColor = System.Drawing.Color.Silver
        Me.txtDATE_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDATE_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDATE_F.Location = New System.Drawing.Point(8, 23)
        Me.txtDATE_F.Name = "txtDATE_F"
        Me.txtDATE_F.Size = New System.Drawing.Size(212, 20)
        Me.txtDATE_F.TabIndex = 23
        Me.txtDATE_F.Text = "Дата формирования файла"
        Me.txtDATE_F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtARJ_STATUS
        '
        Me.txtARJ_STATUS.BackColor = System.Drawing.Color.Silver
        Me.txtARJ_STATUS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtARJ_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtARJ_STATUS.Location = New System.Drawing.Point(8, 73)
        Me.txtARJ_STATUS.Name = "txtARJ_STATUS"
        Me.txtARJ_STATUS.Size = New System.Drawing.Size(212, 21)
        Me.txtARJ_STATUS.TabIndex = 14
        Me.txtARJ_STATUS.Text = "Статус архивного файла"
        Me.txtARJ_STATUS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(648, 459)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(108, 32)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Закрыть"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(208, 459)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(159, 32)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Удалить архивный файл"
        '
        'btnDetails
        '
        Me.btnDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDetails.Enabled = False
        Me.btnDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnDetails.Location = New System.Drawing.Point(7, 459)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(195, 32)
        Me.btnDetails.TabIndex = 2
        Me.btnDetails.Text = "Детализация архивного файла"
        '
        'btnLoadKVIT
        '
        Me.btnLoadKVIT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLoadKVIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnLoadKVIT.Location = New System.Drawing.Point(373, 459)
        Me.btnLoadKVIT.Name = "btnLoadKVIT"
        Me.btnLoadKVIT.Size = New System.Drawing.Size(150, 32)
        Me.btnLoadKVIT.TabIndex = 4
        Me.btnLoadKVIT.Text = "Приём ЭС / заключений"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 189)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 13)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "Список архивных файлов:"
        '
        'txtArjName
        '
        Me.txtArjName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArjName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtArjName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtArjName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtArjName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtArjName.Location = New System.Drawing.Point(134, 424)
        Me.txtArjName.Name = "txtArjName"
        Me.txtArjName.Size = New System.Drawing.Size(623, 16)
        Me.txtArjName.TabIndex = 79
        Me.txtArjName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCount
        '
        Me.txtCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.txtCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCount.Location = New System.Drawing.Point(8, 424)
        Me.txtCount.Name = "txtCount"
        Me.txtCount.Size = New System.Drawing.Size(126, 16)
        Me.txtCount.TabIndex = 78
        Me.txtCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gridARJ
        '
        Me.gridARJ.AllowUserToAddRows = False
        Me.gridARJ.AllowUserToDeleteRows = False
        Me.gridARJ.AllowUserToOrderColumns = True
        Me.gridARJ.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridARJ.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridARJ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridARJ.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridARJ.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridARJ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridARJ.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.ARJ_ID, Me.DATE_F, Me.NUM_ARJ, Me.ARJ_FILENAME, Me.ARJ_FILEPATH, Me.ARJ_STATUS, Me.COUNT_VBK, Me.COUNT_VBK_NO_KVIT, Me.COUNT_VBK_GOOD, Me.COUNT_VBK_BAD, Me.COUNT_VBK_NO, Me.COUNT_VBK_ERROR, Me.FIO, Me.DOLGNOST, Me.TELEFON, Me.UID_NAME})
        Me.gridARJ.ContextMenuOnRows = Me.menuGridARJ
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridARJ.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridARJ.Legend = Nothing
        Me.gridARJ.Location = New System.Drawing.Point(8, 208)
        Me.gridARJ.Name = "gridARJ"
        Me.gridARJ.ReadOnly = True
        Me.gridARJ.RowHeadersVisible = False
        Me.gridARJ.RowHeadersWidth = 45
        Me.gridARJ.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridARJ.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridARJ.RowTemplate.Height = 19
        Me.gridARJ.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridARJ.Size = New System.Drawing.Size(748, 215)
        Me.gridARJ.TabIndex = 1
        Me.gridARJ.TabStop = False
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.BANK_ID.HeaderText = "BANK_ID"
        Me.BANK_ID.IsPrimaryKey = True
        Me.BANK_ID.Name = "BANK_ID"
        Me.BANK_ID.ReadOnly = True
        Me.BANK_ID.Visible = False
        '
        'ARJ_ID
        '
        Me.ARJ_ID.AllowUserToSee = False
        Me.ARJ_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ARJ_ID.DataPropertyName = "ARJ_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.ARJ_ID.HeaderText = "ARJ_ID"
        Me.ARJ_ID.IsPrimaryKey = True
        Me.ARJ_ID.Name = "ARJ_ID"
        Me.ARJ_ID.ReadOnly = True
        Me.ARJ_ID.Visible = False
        '
        'DATE_F
        '
        Me.DATE_F.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_F.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_F.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.DATE_F.DataPropertyName = "DATE_F"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "dd.MM.yyyy"
        Me.DATE_F.DefaultCellStyle = DataGridViewCellStyle7
        Me.DATE_F.HeaderText = "Дата формирования файла"
        Me.DATE_F.Name = "DATE_F"
        Me.DATE_F.ReadOnly = True
        '
        'NUM_ARJ
        '
        Me.NUM_ARJ.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NUM_ARJ.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NUM_ARJ.DataPropertyName = "NUM_ARJ"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NUM_ARJ.DefaultCellStyle = DataGridViewCellStyle8
        Me.NUM_ARJ.HeaderText = "Номер файла за день"
        Me.NUM_ARJ.Name = "NUM_ARJ"
        Me.NUM_ARJ.ReadOnly = True
        Me.NUM_ARJ.Width = 76
        '
        'ARJ_FILENAME
        '
        Me.ARJ_FILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_FILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ARJ_FILENAME.DataPropertyName = "ARJ_FILENAME"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_FILENAME.DefaultCellStyle = DataGridViewCellStyle9
        Me.ARJ_FILENAME.HeaderText = "Имя архивного файла"
        Me.ARJ_FILENAME.Name = "ARJ_FILENAME"
        Me.ARJ_FILENAME.ReadOnly = True
        Me.ARJ_FILENAME.Width = 200
        '
        'ARJ_FILEPATH
        '
        Me.ARJ_FILEPATH.DataPropertyName = "ARJ_FILEPATH"
        Me.ARJ_FILEPATH.HeaderText = "Каталог архивного файла"
        Me.ARJ_FILEPATH.Name = "ARJ_FILEPATH"
        Me.ARJ_FILEPATH.ReadOnly = True
        Me.ARJ_FILEPATH.Visible = False
        Me.ARJ_FILEPATH.Width = 300
        '
        'ARJ_STATUS
        '
        Me.ARJ_STATUS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_STATUS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ARJ_STATUS.DataPropertyName = "ARJ_STATUS"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_STATUS.DefaultCellStyle = DataGridViewCellStyle10
        Me.ARJ_STATUS.HeaderText = "Статус архивного файла"
        Me.ARJ_STATUS.Name = "ARJ_STATUS"
        Me.ARJ_STATUS.ReadOnly = True
        Me.ARJ_STATUS.Width = 90
        '
        'COUNT_VBK
        '
        Me.COUNT_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.COUNT_VBK.DataPropertyName = "COUNT_VBK"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_VBK.DefaultCellStyle = DataGridViewCellStyle11
        Me.COUNT_VBK.HeaderText = "Всего ВБК в архиве"
        Me.COUNT_VBK.Name = "COUNT_VBK"
        Me.COUNT_VBK.ReadOnly = True
        Me.COUNT_VBK.Width = 57
        '
        'COUNT_VBK_NO_KVIT
        '
        Me.COUNT_VBK_NO_KVIT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_VBK_NO_KVIT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.COUNT_VBK_NO_KVIT.DataPropertyName = "COUNT_VBK_NO_KVIT"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_VBK_NO_KVIT.DefaultCellStyle = DataGridViewCellStyle12
        Me.COUNT_VBK_NO_KVIT.HeaderText = "Всего ВБК без заключения"
        Me.COUNT_VBK_NO_KVIT.Name = "COUNT_VBK_NO_KVIT"
        Me.COUNT_VBK_NO_KVIT.ReadOnly = True
        Me.COUNT_VBK_NO_KVIT.Width = 82
        '
        'COUNT_VBK_GOOD
        '
        Me.COUNT_VBK_GOOD.DataPropertyName = "COUNT_VBK_GOOD"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_VBK_GOOD.DefaultCellStyle = DataGridViewCellStyle13
        Me.COUNT_VBK_GOOD.HeaderText = "Всего ВБК с подтвержденными сведениями"
        Me.COUNT_VBK_GOOD.Name = "COUNT_VBK_GOOD"
        Me.COUNT_VBK_GOOD.ReadOnly = True
        Me.COUNT_VBK_GOOD.Width = 124
        '
        'COUNT_VBK_BAD
        '
        Me.COUNT_VBK_BAD.DataPropertyName = "COUNT_VBK_BAD"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_VBK_BAD.DefaultCellStyle = DataGridViewCellStyle14
        Me.COUNT_VBK_BAD.HeaderText = "Всего ВБК с неподтвержденными сведениями"
        Me.COUNT_VBK_BAD.Name = "COUNT_VBK_BAD"
        Me.COUNT_VBK_BAD.ReadOnly = True
        Me.COUNT_VBK_BAD.Width = 138
        '
        'COUNT_VBK_NO
        '
        Me.COUNT_VBK_NO.DataPropertyName = "COUNT_VBK_NO"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_VBK_NO.DefaultCellStyle = DataGridViewCellStyle15
        Me.COUNT_VBK_NO.HeaderText = "Всего ВБК, отсутствующих в ДФМиВК"
        Me.COUNT_VBK_NO.Name = "COUNT_VBK_NO"
        Me.COUNT_VBK_NO.ReadOnly = True
        Me.COUNT_VBK_NO.Width = 118
        '
        'COUNT_VBK_ERROR
        '
        Me.COUNT_VBK_ERROR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_VBK_ERROR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.COUNT_VBK_ERROR.DataPropertyName = "COUNT_VBK_ERROR"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_VBK_ERROR.DefaultCellStyle = DataGridViewCellStyle16
        Me.COUNT_VBK_ERROR.HeaderText = "Всего ВБК, несоответствующих формату и структуре"
        Me.COUNT_VBK_ERROR.Name = "COUNT_VBK_ERROR"
        Me.COUNT_VBK_ERROR.ReadOnly = True
        Me.COUNT_VBK_ERROR.Width = 155
        '
        'FIO
        '
        Me.FIO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FIO.DataPropertyName = "FIO"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO.DefaultCellStyle = DataGridViewCellStyle17
        Me.FIO.HeaderText = "ФИО ответственного лица"
        Me.FIO.Name = "FIO"
        Me.FIO.ReadOnly = True
        Me.FIO.Width = 150
        '
        'DOLGNOST
        '
        Me.DOLGNOST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOLGNOST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOLGNOST.DataPropertyName = "DOLGNOST"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOLGNOST.DefaultCellStyle = DataGridViewCellStyle18
        Me.DOLGNOST.HeaderText = "Должность ответственного лица"
        Me.DOLGNOST.Name = "DOLGNOST"
        Me.DOLGNOST.ReadOnly = True
        Me.DOLGNOST.Width = 150
        '
        'TELEFON
        '
        Me.TELEFON.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TELEFON.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TELEFON.DataPropertyName = "TELEFON"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TELEFON.DefaultCellStyle = DataGridViewCellStyle19
        Me.TELEFON.HeaderText = "Телефон ответственного лица"
        Me.TELEFON.Name = "TELEFON"
        Me.TELEFON.ReadOnly = True
        Me.TELEFON.Width = 110
        '
        'UID_NAME
        '
        Me.UID_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UID_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UID_NAME.DataPropertyName = "UID_NAME"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UID_NAME.DefaultCellStyle = DataGridViewCellStyle20
        Me.UID_NAME.HeaderText = "Пользователь, сформировавший архив"
        Me.UID_NAME.Name = "UID_NAME"
        Me.UID_NAME.ReadOnly = True
        Me.UID_NAME.Width = 190
        '
        'menuGridARJ
        '
        Me.menuGridARJ.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miDetails, Me.miDelete})
        Me.menuGridARJ.Name = "menuGridARJ"
        Me.menuGridARJ.ShowImageMargin = False
        Me.menuGridARJ.Size = New System.Drawing.Size(218, 48)
        '
        'miDetails
        '
        Me.miDetails.Name = "miDetails"
        Me.miDetails.Size = New System.Drawing.Size(217, 22)
        Me.miDetails.Text = "Детализация архивного файла"
        '
        'miDelete
        '
        Me.miDelete.Name = "miDelete"
        Me.miDelete.Size = New System.Drawing.Size(217, 22)
        Me.miDelete.Text = "Удалить архивный файл"
        '
        'panelWhite
        '
        Me.panelWhite.BackColor = System.Drawing.Color.White
        Me.panelWhite.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelWhite.Location = New System.Drawing.Point(0, 444)
        Me.panelWhite.Name = "panelWhite"
        Me.panelWhite.Size = New System.Drawing.Size(764, 59)
        Me.panelWhite.TabIndex = 83
        '
        'FrmXmlDoc_1216_JOURNAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(764, 503)
        Me.Controls.Add(Me.txtArjName)
        Me.Controls.Add(Me.txtCount)
        Me.Controls.Add(Me.gridARJ)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnLoadKVIT)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnDetails)
        Me.Controls.Add(Me.gbARJ)
        Me.Controls.Add(Me.panelWhite)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(660, 464)
        Me.Name = "FrmXmlDoc_1216_JOURNAL"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Журнал регистрации архивных файлов "
        Me.gbARJ.ResumeLayout(False)
        Me.gbARJ.PerformLayout()
        CType(Me.gridARJ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menuGridARJ.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gbARJ As GroupBox
    Friend WithEvents dateSelectDATE_F_FROM As Button
    Friend WithEvents dateDATE_F_BEG As TextBox
    Friend WithEvents txtDATE_F As Label
    Friend WithEvents txtARJ_STATUS As Label
    Friend WithEvents txtDATE_F_TO As Label
    Friend WithEvents dateSelectDATE_F_TO As Button
    Friend WithEvents dateDATE_F_END As TextBox
    Friend WithEvents txtDATE_F_FROM As Label
    Friend WithEvents cmbARJ_STATUS As ComboBox
    Friend WithEvents cmbVBK_STATUS As ComboBox
    Friend WithEvents txtES_STATUS As Label
    Friend WithEvents btnSelect As Button
    Friend WithEvents btnClear As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents btnDelete As Button
    Friend WithEvents btnDetails As Button
    Friend WithEvents btnLoadKVIT As Button
    Friend WithEvents txtNUM_ARJ_TO As Label
    Friend WithEvents tbNUM_ARJ_END As TextBox
    Friend WithEvents txtNUM_ARJ_FROM As Label
    Friend WithEvents tbNUM_ARJ_BEG As TextBox
    Friend WithEvents txtNUM_ARJ As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtArjName As Label
    Friend WithEvents txtCount As Label
    Friend WithEvents gridARJ As BCCAS.Data.GridView
    Friend WithEvents panelWhite As Panel
    Friend WithEvents menuGridARJ As ContextMenuStrip
    Friend WithEvents miDetails As ToolStripMenuItem
    Friend WithEvents miDelete As ToolStripMenuItem
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ARJ_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_F As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NUM_ARJ As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ARJ_FILENAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ARJ_FILEPATH As DataGridViewTextBoxColumn
    Friend WithEvents ARJ_STATUS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents COUNT_VBK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents COUNT_VBK_NO_KVIT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents COUNT_VBK_GOOD As DataGridViewTextBoxColumn
    Friend WithEvents COUNT_VBK_BAD As DataGridViewTextBoxColumn
    Friend WithEvents COUNT_VBK_NO As DataGridViewTextBoxColumn
    Friend WithEvents COUNT_VBK_ERROR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FIO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOLGNOST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TELEFON As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UID_NAME As BCCAS.Data.GridViewTextBoxColumn
End Class

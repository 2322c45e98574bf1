<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmXmlDoc_1216_KVITOK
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
        Dim gridKVIT_AlternatingRowsDefaultCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim gridKVIT_ColumnHeadersDefaultCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim gridKVIT_DefaultCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim gridKVIT_RowsDefaultCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim KVIT_FILENAME_CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim KVIT_TYPE_CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim KVIT_TYPE_NAME_CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim VBK_REZ_ES_CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim VBK_REZ_ES_NAME_CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim SEND_FILENAME_CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim SEND_FILE_SIZE_CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim SEND_FILE_D_MAKE_CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim KVIT_DATE_CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim KVIT_OPER_CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim KVIT_CONTACT_INFO_CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim KVIT_ERRORS_CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmXmlDoc_1216_KVITOK))
        Me.gbKVIT = New System.Windows.Forms.GroupBox()
        Me.tbFolderKVIT = New System.Windows.Forms.TextBox()
        Me.txtFolderKVIT = New System.Windows.Forms.Label()
        Me.btnShowFolderKVIT = New System.Windows.Forms.Button()
        Me.gbUslOtbora = New System.Windows.Forms.GroupBox()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.txtKVIT_END = New System.Windows.Forms.Label()
        Me.dateSelectKVIT_END = New System.Windows.Forms.Button()
        Me.dateKVIT_END = New System.Windows.Forms.TextBox()
        Me.txtKVIT_BEG = New System.Windows.Forms.Label()
        Me.dateSelectKVIT_BEG = New System.Windows.Forms.Button()
        Me.dateKVIT_BEG = New System.Windows.Forms.TextBox()
        Me.txtES_END = New System.Windows.Forms.Label()
        Me.dateSelectES_END = New System.Windows.Forms.Button()
        Me.dateES_END = New System.Windows.Forms.TextBox()
        Me.txtES_BEG = New System.Windows.Forms.Label()
        Me.dateSelectES_BEG = New System.Windows.Forms.Button()
        Me.dateES_BEG = New System.Windows.Forms.TextBox()
        Me.txtKVIT_BEG_END = New System.Windows.Forms.Label()
        Me.txtES_BEG_END = New System.Windows.Forms.Label()
        Me.gbToDo = New System.Windows.Forms.GroupBox()
        Me.tbNewDirectoryKVIT = New System.Windows.Forms.TextBox()
        Me.rbDoNothing = New System.Windows.Forms.RadioButton()
        Me.rbDeleteKVIT = New System.Windows.Forms.RadioButton()
        Me.rbMoveKVIT = New System.Windows.Forms.RadioButton()
        Me.cbSaveKVIT = New System.Windows.Forms.CheckBox()
        Me.txtListKVIT = New System.Windows.Forms.Label()
        Me.gridKVIT = New BCCAS.Data.GridView()
        Me.KVIT_FILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_TYPE_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_KA = New BCCAS.Data.GridViewDisableCheckBoxColumn()
        Me.VBK_REZ_ES = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VBK_REZ_ES_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SEND_FILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SEND_FILE_SIZE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SEND_FILE_D_MAKE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_OPER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_CONTACT_INFO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_ERRORS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.txtKvitFileName = New System.Windows.Forms.Label()
        Me.txtCount = New System.Windows.Forms.Label()
        Me.panelWhite = New System.Windows.Forms.Panel()
        Me.btnShowReply = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnLoadReply = New System.Windows.Forms.Button()
        Me.folderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.progress = New System.Windows.Forms.ProgressBar()
        Me.gbKVIT.SuspendLayout()
        Me.gbUslOtbora.SuspendLayout()
        Me.gbToDo.SuspendLayout()
        CType(Me.gridKVIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelWhite.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbKVIT
        '
        Me.gbKVIT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbKVIT.Controls.Add(Me.tbFolderKVIT)
        Me.gbKVIT.Controls.Add(Me.txtFolderKVIT)
        Me.gbKVIT.Controls.Add(Me.btnShowFolderKVIT)
        Me.gbKVIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbKVIT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbKVIT.Location = New System.Drawing.Point(8, 5)
        Me.gbKVIT.Name = "gbKVIT"
        Me.gbKVIT.Size = New System.Drawing.Size(748, 51)
        Me.gbKVIT.TabIndex = 1
        Me.gbKVIT.TabStop = False
        Me.gbKVIT.Text = "Каталог с заключениями / ЭС из ДФМиВК"
        '
        'tbFolderKVIT
        '
        Me.tbFolderKVIT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFolderKVIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbFolderKVIT.Location = New System.Drawing.Point(218, 23)
        Me.tbFolderKVIT.MaxLength = 10
        Me.tbFolderKVIT.Name = "tbFolderKVIT"
        Me.tbFolderKVIT.ReadOnly = True
        Me.tbFolderKVIT.Size = New System.Drawing.Size(496, 20)
        Me.tbFolderKVIT.TabIndex = 1
        Me.tbFolderKVIT.TabStop = False
        '
        'txtFolderKVIT
        '
        Me.txtFolderKVIT.BackColor = System.Drawing.Color.Silver
        Me.txtFolderKVIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFolderKVIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFolderKVIT.Location = New System.Drawing.Point(8, 23)
        Me.txtFolderKVIT.Name = "txtFolderKVIT"
        Me.txtFolderKVIT.Size = New System.Drawing.Size(204, 20)
        Me.txtFolderKVIT.TabIndex = 71
        Me.txtFolderKVIT.Text = "Путь к каталогу"
        Me.txtFolderKVIT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnShowFolderKVIT
        '
        Me.btnShowFolderKVIT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowFolderKVIT.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnShowFolderKVIT.Location = New System.Drawing.Point(717, 22)
        Me.btnShowFolderKVIT.Name = "btnShowFolderKVIT"
        Me.btnShowFolderKVIT.Size = New System.Drawing.Size(26, 22)
        Me.btnShowFolderKVIT.TabIndex = 1
        '
        'gbUslOtbora
        '
        Me.gbUslOtbora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbUslOtbora.Controls.Add(Me.btnSelect)
        Me.gbUslOtbora.Controls.Add(Me.btnClear)
        Me.gbUslOtbora.Controls.Add(Me.txtKVIT_END)
        Me.gbUslOtbora.Controls.Add(Me.dateSelectKVIT_END)
        Me.gbUslOtbora.Controls.Add(Me.dateKVIT_END)
        Me.gbUslOtbora.Controls.Add(Me.txtKVIT_BEG)
        Me.gbUslOtbora.Controls.Add(Me.dateSelectKVIT_BEG)
        Me.gbUslOtbora.Controls.Add(Me.dateKVIT_BEG)
        Me.gbUslOtbora.Controls.Add(Me.txtES_END)
        Me.gbUslOtbora.Controls.Add(Me.dateSelectES_END)
        Me.gbUslOtbora.Controls.Add(Me.dateES_END)
        Me.gbUslOtbora.Controls.Add(Me.txtES_BEG)
        Me.gbUslOtbora.Controls.Add(Me.dateSelectES_BEG)
        Me.gbUslOtbora.Controls.Add(Me.dateES_BEG)
        Me.gbUslOtbora.Controls.Add(Me.txtKVIT_BEG_END)
        Me.gbUslOtbora.Controls.Add(Me.txtES_BEG_END)
        Me.gbUslOtbora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbUslOtbora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbUslOtbora.Location = New System.Drawing.Point(8, 65)
        Me.gbUslOtbora.Name = "gbUslOtbora"
        Me.gbUslOtbora.Size = New System.Drawing.Size(748, 115)
        Me.gbUslOtbora.TabIndex = 2
        Me.gbUslOtbora.TabStop = False
        Me.gbUslOtbora.Text = "Условия отбора заключений / ЭС"
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(568, 84)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(174, 23)
        Me.btnSelect.TabIndex = 7
        Me.btnSelect.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(395, 84)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(168, 23)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'txtKVIT_END
        '
        Me.txtKVIT_END.BackColor = System.Drawing.Color.Silver
        Me.txtKVIT_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtKVIT_END.ForeColor = System.Drawing.Color.Black
        Me.txtKVIT_END.Location = New System.Drawing.Point(416, 23)
        Me.txtKVIT_END.Name = "txtKVIT_END"
        Me.txtKVIT_END.Size = New System.Drawing.Size(26, 20)
        Me.txtKVIT_END.TabIndex = 84
        Me.txtKVIT_END.Text = "по"
        Me.txtKVIT_END.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dateSelectKVIT_END
        '
        Me.dateSelectKVIT_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectKVIT_END.Location = New System.Drawing.Point(568, 22)
        Me.dateSelectKVIT_END.Name = "dateSelectKVIT_END"
        Me.dateSelectKVIT_END.Size = New System.Drawing.Size(26, 22)
        Me.dateSelectKVIT_END.TabIndex = 83
        Me.dateSelectKVIT_END.TabStop = False
        '
        'dateKVIT_END
        '
        Me.dateKVIT_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dateKVIT_END.Location = New System.Drawing.Point(447, 23)
        Me.dateKVIT_END.MaxLength = 10
        Me.dateKVIT_END.Name = "dateKVIT_END"
        Me.dateKVIT_END.Size = New System.Drawing.Size(115, 20)
        Me.dateKVIT_END.TabIndex = 1
        '
        'txtKVIT_BEG
        '
        Me.txtKVIT_BEG.BackColor = System.Drawing.Color.Silver
        Me.txtKVIT_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtKVIT_BEG.ForeColor = System.Drawing.Color.Black
        Me.txtKVIT_BEG.Location = New System.Drawing.Point(223, 23)
        Me.txtKVIT_BEG.Name = "txtKVIT_BEG"
        Me.txtKVIT_BEG.Size = New System.Drawing.Size(23, 20)
        Me.txtKVIT_BEG.TabIndex = 82
        Me.txtKVIT_BEG.Text = "с"
        Me.txtKVIT_BEG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dateSelectKVIT_BEG
        '
        Me.dateSelectKVIT_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectKVIT_BEG.Location = New System.Drawing.Point(373, 22)
        Me.dateSelectKVIT_BEG.Name = "dateSelectKVIT_BEG"
        Me.dateSelectKVIT_BEG.Size = New System.Drawing.Size(26, 22)
        Me.dateSelectKVIT_BEG.TabIndex = 81
        Me.dateSelectKVIT_BEG.TabStop = False
        '
        'dateKVIT_BEG
        '
        Me.dateKVIT_BEG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dateKVIT_BEG.Location = New System.Drawing.Point(252, 23)
        Me.dateKVIT_BEG.MaxLength = 10
        Me.dateKVIT_BEG.Name = "dateKVIT_BEG"
        Me.dateKVIT_BEG.Size = New System.Drawing.Size(115, 20)
        Me.dateKVIT_BEG.TabIndex = 0
        '
        'txtES_END
        '
        Me.txtES_END.BackColor = System.Drawing.Color.Silver
        Me.txtES_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtES_END.ForeColor = System.Drawing.Color.Black
        Me.txtES_END.Location = New System.Drawing.Point(416, 48)
        Me.txtES_END.Name = "txtES_END"
        Me.txtES_END.Size = New System.Drawing.Size(26, 20)
        Me.txtES_END.TabIndex = 78
        Me.txtES_END.Text = "по"
        Me.txtES_END.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dateSelectES_END
        '
        Me.dateSelectES_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectES_END.Location = New System.Drawing.Point(568, 47)
        Me.dateSelectES_END.Name = "dateSelectES_END"
        Me.dateSelectES_END.Size = New System.Drawing.Size(26, 22)
        Me.dateSelectES_END.TabIndex = 77
        Me.dateSelectES_END.TabStop = False
        '
        'dateES_END
        '
        Me.dateES_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dateES_END.Location = New System.Drawing.Point(447, 48)
        Me.dateES_END.MaxLength = 10
        Me.dateES_END.Name = "dateES_END"
        Me.dateES_END.Size = New System.Drawing.Size(115, 20)
        Me.dateES_END.TabIndex = 3
        '
        'txtES_BEG
        '
        Me.txtES_BEG.BackColor = System.Drawing.Color.Silver
        Me.txtES_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtES_BEG.ForeColor = System.Drawing.Color.Black
        Me.txtES_BEG.Location = New System.Drawing.Point(223, 48)
        Me.txtES_BEG.Name = "txtES_BEG"
        Me.txtES_BEG.Size = New System.Drawing.Size(23, 20)
        Me.txtES_BEG.TabIndex = 76
        Me.txtES_BEG.Text = "с"
        Me.txtES_BEG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dateSelectES_BEG
        '
        Me.dateSelectES_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectES_BEG.Location = New System.Drawing.Point(373, 47)
        Me.dateSelectES_BEG.Name = "dateSelectES_BEG"
        Me.dateSelectES_BEG.Size = New System.Drawing.Size(26, 22)
        Me.dateSelectES_BEG.TabIndex = 75
        Me.dateSelectES_BEG.TabStop = False
        '
        'dateES_BEG
        '
        Me.dateES_BEG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dateES_BEG.Location = New System.Drawing.Point(252, 48)
        Me.dateES_BEG.MaxLength = 10
        Me.dateES_BEG.Name = "dateES_BEG"
        Me.dateES_BEG.Size = New System.Drawing.Size(115, 20)
        Me.dateES_BEG.TabIndex = 2
        '
        'txtKVIT_BEG_END
        '
        Me.txtKVIT_BEG_END.BackColor = System.Drawing.Color.Silver
        Me.txtKVIT_BEG_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtKVIT_BEG_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtKVIT_BEG_END.Location = New System.Drawing.Point(8, 23)
        Me.txtKVIT_BEG_END.Name = "txtKVIT_BEG_END"
        Me.txtKVIT_BEG_END.Size = New System.Drawing.Size(208, 20)
        Me.txtKVIT_BEG_END.TabIndex = 72
        Me.txtKVIT_BEG_END.Text = "Дата формирования заключений"
        Me.txtKVIT_BEG_END.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtES_BEG_END
        '
        Me.txtES_BEG_END.BackColor = System.Drawing.Color.Silver
        Me.txtES_BEG_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtES_BEG_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtES_BEG_END.Location = New System.Drawing.Point(8, 48)
        Me.txtES_BEG_END.Name = "txtES_BEG_END"
        Me.txtES_BEG_END.Size = New System.Drawing.Size(208, 20)
        Me.txtES_BEG_END.TabIndex = 71
        Me.txtES_BEG_END.Text = "Дата формирования ЭС"
        Me.txtES_BEG_END.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbToDo
        '
        Me.gbToDo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbToDo.Controls.Add(Me.tbNewDirectoryKVIT)
        Me.gbToDo.Controls.Add(Me.rbDoNothing)
        Me.gbToDo.Controls.Add(Me.rbDeleteKVIT)
        Me.gbToDo.Controls.Add(Me.rbMoveKVIT)
        Me.gbToDo.Controls.Add(Me.cbSaveKVIT)
        Me.gbToDo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbToDo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbToDo.Location = New System.Drawing.Point(6, 189)
        Me.gbToDo.Name = "gbToDo"
        Me.gbToDo.Size = New System.Drawing.Size(750, 120)
        Me.gbToDo.TabIndex = 3
        Me.gbToDo.TabStop = False
        Me.gbToDo.Text = "Дополнительные действия при приёме заключений / ЭС"
        '
        'tbNewDirectoryKVIT
        '
        Me.tbNewDirectoryKVIT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectoryKVIT.Enabled = False
        Me.tbNewDirectoryKVIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNewDirectoryKVIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectoryKVIT.Location = New System.Drawing.Point(365, 51)
        Me.tbNewDirectoryKVIT.Name = "tbNewDirectoryKVIT"
        Me.tbNewDirectoryKVIT.Size = New System.Drawing.Size(379, 20)
        Me.tbNewDirectoryKVIT.TabIndex = 30
        '
        'rbDoNothing
        '
        Me.rbDoNothing.AutoSize = True
        Me.rbDoNothing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDoNothing.Location = New System.Drawing.Point(8, 96)
        Me.rbDoNothing.Name = "rbDoNothing"
        Me.rbDoNothing.Size = New System.Drawing.Size(355, 17)
        Me.rbDoNothing.TabIndex = 29
        Me.rbDoNothing.Text = "Не переносить и не удалять успешно принятые заключения / ЭС" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'rbDeleteKVIT
        '
        Me.rbDeleteKVIT.AutoSize = True
        Me.rbDeleteKVIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDeleteKVIT.Location = New System.Drawing.Point(8, 74)
        Me.rbDeleteKVIT.Name = "rbDeleteKVIT"
        Me.rbDeleteKVIT.Size = New System.Drawing.Size(255, 17)
        Me.rbDeleteKVIT.TabIndex = 28
        Me.rbDeleteKVIT.Text = "Удалить успешно принятые заключения / ЭС"
        '
        'rbMoveKVIT
        '
        Me.rbMoveKVIT.AutoSize = True
        Me.rbMoveKVIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbMoveKVIT.Location = New System.Drawing.Point(8, 52)
        Me.rbMoveKVIT.Name = "rbMoveKVIT"
        Me.rbMoveKVIT.Size = New System.Drawing.Size(354, 17)
        Me.rbMoveKVIT.TabIndex = 27
        Me.rbMoveKVIT.Text = "Перенести успешно принятые заключения / ЭС в новый каталог"
        '
        'cbSaveKVIT
        '
        Me.cbSaveKVIT.AutoSize = True
        Me.cbSaveKVIT.Checked = True
        Me.cbSaveKVIT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSaveKVIT.ForeColor = System.Drawing.Color.Black
        Me.cbSaveKVIT.Location = New System.Drawing.Point(8, 23)
        Me.cbSaveKVIT.Name = "cbSaveKVIT"
        Me.cbSaveKVIT.Size = New System.Drawing.Size(290, 17)
        Me.cbSaveKVIT.TabIndex = 0
        Me.cbSaveKVIT.Text = "Сохранить файл с заключением / ЭС в базе данных"
        Me.cbSaveKVIT.UseVisualStyleBackColor = True
        '
        'txtListKVIT
        '
        Me.txtListKVIT.AutoSize = True
        Me.txtListKVIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtListKVIT.Location = New System.Drawing.Point(6, 324)
        Me.txtListKVIT.Name = "txtListKVIT"
        Me.txtListKVIT.Size = New System.Drawing.Size(635, 13)
        Me.txtListKVIT.TabIndex = 50
        Me.txtListKVIT.Text = "Список заключений о подтверждении (неподтверждении) сведений и ЭС о непринятии ар" & _
    "хивного файла:"
        '
        'gridKVIT
        '
        Me.gridKVIT.AllowUserToAddRows = False
        Me.gridKVIT.AllowUserToChooseRows = True
        Me.gridKVIT.AllowUserToDeleteRows = False
        Me.gridKVIT.AllowUserToOrderColumns = True
        Me.gridKVIT.AllowUserToResizeRows = False
        gridKVIT_AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.LightGray
        Me.gridKVIT.AlternatingRowsDefaultCellStyle = gridKVIT_AlternatingRowsDefaultCellStyle
        Me.gridKVIT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridKVIT.BackgroundColor = System.Drawing.Color.LightGray
        gridKVIT_ColumnHeadersDefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        gridKVIT_ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.SystemColors.Control
        gridKVIT_ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        gridKVIT_ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.SystemColors.WindowText
        gridKVIT_ColumnHeadersDefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        gridKVIT_ColumnHeadersDefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        gridKVIT_ColumnHeadersDefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridKVIT.ColumnHeadersDefaultCellStyle = gridKVIT_ColumnHeadersDefaultCellStyle
        Me.gridKVIT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridKVIT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.KVIT_FILENAME, Me.KVIT_TYPE, Me.KVIT_TYPE_NAME, Me.KVIT_KA, Me.VBK_REZ_ES, Me.VBK_REZ_ES_NAME, Me.SEND_FILENAME, Me.SEND_FILE_SIZE, Me.SEND_FILE_D_MAKE, Me.KVIT_DATE, Me.KVIT_OPER, Me.KVIT_CONTACT_INFO, Me.KVIT_ERRORS})
        gridKVIT_DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        gridKVIT_DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        gridKVIT_DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        gridKVIT_DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        gridKVIT_DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        gridKVIT_DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        gridKVIT_DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridKVIT.DefaultCellStyle = gridKVIT_DefaultCellStyle
        Me.gridKVIT.Legend = Nothing
        Me.gridKVIT.Location = New System.Drawing.Point(8, 345)
        Me.gridKVIT.Name = "gridKVIT"
        Me.gridKVIT.ReadOnly = True
        Me.gridKVIT.RowHeadersVisible = False
        Me.gridKVIT.RowHeadersWidth = 45
        Me.gridKVIT.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        gridKVIT_RowsDefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridKVIT.RowsDefaultCellStyle = gridKVIT_RowsDefaultCellStyle
        Me.gridKVIT.RowTemplate.Height = 19
        Me.gridKVIT.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridKVIT.Size = New System.Drawing.Size(748, 188)
        Me.gridKVIT.TabIndex = 5
        Me.gridKVIT.TabStop = False
        '
        'KVIT_FILENAME
        '
        Me.KVIT_FILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_FILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_FILENAME.DataPropertyName = "KVIT_FILENAME"
        KVIT_FILENAME_CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_FILENAME.DefaultCellStyle = KVIT_FILENAME_CellStyle
        Me.KVIT_FILENAME.HeaderText = "Имя файла заключения / ЭС"
        Me.KVIT_FILENAME.IsPrimaryKey = True
        Me.KVIT_FILENAME.Name = "KVIT_FILENAME"
        Me.KVIT_FILENAME.ReadOnly = True
        Me.KVIT_FILENAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KVIT_FILENAME.Width = 270
        '
        'KVIT_TYPE
        '
        Me.KVIT_TYPE.AllowUserToSee = False
        Me.KVIT_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_TYPE.DataPropertyName = "KVIT_TYPE"
        KVIT_TYPE_CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_TYPE.DefaultCellStyle = KVIT_TYPE_CellStyle
        Me.KVIT_TYPE.HeaderText = "TYPE"
        Me.KVIT_TYPE.Name = "KVIT_TYPE"
        Me.KVIT_TYPE.ReadOnly = True
        Me.KVIT_TYPE.Visible = False
        '
        'KVIT_TYPE_NAME
        '
        Me.KVIT_TYPE_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_TYPE_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_TYPE_NAME.DataPropertyName = "KVIT_TYPE_NAME"
        KVIT_TYPE_NAME_CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_TYPE_NAME.DefaultCellStyle = KVIT_TYPE_NAME_CellStyle
        Me.KVIT_TYPE_NAME.HeaderText = "Тип сообщения из ДФМиВК"
        Me.KVIT_TYPE_NAME.Name = "KVIT_TYPE_NAME"
        Me.KVIT_TYPE_NAME.ReadOnly = True
        Me.KVIT_TYPE_NAME.Width = 125
        '
        'KVIT_KA
        '
        Me.KVIT_KA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KVIT_KA.DataPropertyName = "KVIT_KA"
        Me.KVIT_KA.HeaderText = "Содержит КА"
        Me.KVIT_KA.MinimumWidth = 25
        Me.KVIT_KA.Name = "KVIT_KA"
        Me.KVIT_KA.ReadOnly = True
        Me.KVIT_KA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.KVIT_KA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.KVIT_KA.Visible = False
        Me.KVIT_KA.Width = 75
        '
        'VBK_REZ_ES
        '
        Me.VBK_REZ_ES.AllowUserToSee = False
        Me.VBK_REZ_ES.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VBK_REZ_ES.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VBK_REZ_ES.DataPropertyName = "VBK_REZ_ES"
        VBK_REZ_ES_CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VBK_REZ_ES.DefaultCellStyle = VBK_REZ_ES_CellStyle
        Me.VBK_REZ_ES.HeaderText = "VBK_REZ_ES"
        Me.VBK_REZ_ES.Name = "VBK_REZ_ES"
        Me.VBK_REZ_ES.ReadOnly = True
        Me.VBK_REZ_ES.Visible = False
        '
        'VBK_REZ_ES_NAME
        '
        Me.VBK_REZ_ES_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.VBK_REZ_ES_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VBK_REZ_ES_NAME.DataPropertyName = "VBK_REZ_ES_NAME"
        VBK_REZ_ES_NAME_CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.VBK_REZ_ES_NAME.DefaultCellStyle = VBK_REZ_ES_NAME_CellStyle
        Me.VBK_REZ_ES_NAME.HeaderText = "Результат проверки"
        Me.VBK_REZ_ES_NAME.Name = "VBK_REZ_ES_NAME"
        Me.VBK_REZ_ES_NAME.ReadOnly = True
        Me.VBK_REZ_ES_NAME.Width = 230
        '
        'SEND_FILENAME
        '
        Me.SEND_FILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SEND_FILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SEND_FILENAME.DataPropertyName = "SEND_FILENAME"
        SEND_FILENAME_CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SEND_FILENAME.DefaultCellStyle = SEND_FILENAME_CellStyle
        Me.SEND_FILENAME.HeaderText = "Имя файла ВБК / архивного файла"
        Me.SEND_FILENAME.Name = "SEND_FILENAME"
        Me.SEND_FILENAME.ReadOnly = True
        Me.SEND_FILENAME.Width = 251
        '
        'SEND_FILE_SIZE
        '
        Me.SEND_FILE_SIZE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SEND_FILE_SIZE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SEND_FILE_SIZE.DataPropertyName = "SEND_FILE_SIZE"
        SEND_FILE_SIZE_CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        SEND_FILE_SIZE_CellStyle.Format = "N0"
        Me.SEND_FILE_SIZE.DefaultCellStyle = SEND_FILE_SIZE_CellStyle
        Me.SEND_FILE_SIZE.HeaderText = "Размер файла ВБК / архива (в байтах)"
        Me.SEND_FILE_SIZE.Name = "SEND_FILE_SIZE"
        Me.SEND_FILE_SIZE.ReadOnly = True
        Me.SEND_FILE_SIZE.Visible = False
        Me.SEND_FILE_SIZE.Width = 144
        '
        'SEND_FILE_D_MAKE
        '
        Me.SEND_FILE_D_MAKE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SEND_FILE_D_MAKE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SEND_FILE_D_MAKE.DataPropertyName = "SEND_FILE_D_MAKE"
        SEND_FILE_D_MAKE_CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        SEND_FILE_D_MAKE_CellStyle.Format = "dd.MM.yyyy HH:mm:ss"
        Me.SEND_FILE_D_MAKE.DefaultCellStyle = SEND_FILE_D_MAKE_CellStyle
        Me.SEND_FILE_D_MAKE.HeaderText = "Дата формирования ВБК / архива"
        Me.SEND_FILE_D_MAKE.Name = "SEND_FILE_D_MAKE"
        Me.SEND_FILE_D_MAKE.ReadOnly = True
        Me.SEND_FILE_D_MAKE.Visible = False
        Me.SEND_FILE_D_MAKE.Width = 152
        '
        'KVIT_DATE
        '
        Me.KVIT_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_DATE.DataPropertyName = "KVIT_DATE"
        KVIT_DATE_CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KVIT_DATE_CellStyle.Format = "dd.MM.yyyy HH:mm:ss"
        Me.KVIT_DATE.DefaultCellStyle = KVIT_DATE_CellStyle
        Me.KVIT_DATE.HeaderText = "Дата формирования заключения / ЭС"
        Me.KVIT_DATE.Name = "KVIT_DATE"
        Me.KVIT_DATE.ReadOnly = True
        Me.KVIT_DATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KVIT_DATE.Width = 152
        '
        'KVIT_OPER
        '
        Me.KVIT_OPER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_OPER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_OPER.DataPropertyName = "KVIT_OPER"
        KVIT_OPER_CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_OPER.DefaultCellStyle = KVIT_OPER_CellStyle
        Me.KVIT_OPER.HeaderText = "Идентификатор оператора"
        Me.KVIT_OPER.Name = "KVIT_OPER"
        Me.KVIT_OPER.ReadOnly = True
        Me.KVIT_OPER.Width = 150
        '
        'KVIT_CONTACT_INFO
        '
        Me.KVIT_CONTACT_INFO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_CONTACT_INFO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_CONTACT_INFO.DataPropertyName = "KVIT_CONTACT_INFO"
        KVIT_CONTACT_INFO_CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_CONTACT_INFO.DefaultCellStyle = KVIT_CONTACT_INFO_CellStyle
        Me.KVIT_CONTACT_INFO.HeaderText = "Контактная информация оператора"
        Me.KVIT_CONTACT_INFO.Name = "KVIT_CONTACT_INFO"
        Me.KVIT_CONTACT_INFO.ReadOnly = True
        Me.KVIT_CONTACT_INFO.Width = 170
        '
        'KVIT_ERRORS
        '
        Me.KVIT_ERRORS.AllowUserToSee = False
        Me.KVIT_ERRORS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_ERRORS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_ERRORS.DataPropertyName = "KVIT_ERRORS"
        KVIT_ERRORS_CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_ERRORS.DefaultCellStyle = KVIT_ERRORS_CellStyle
        Me.KVIT_ERRORS.HeaderText = "KOD_ERR"
        Me.KVIT_ERRORS.Name = "KVIT_ERRORS"
        Me.KVIT_ERRORS.ReadOnly = True
        Me.KVIT_ERRORS.Visible = False
        '
        'txtKvitFileName
        '
        Me.txtKvitFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKvitFileName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtKvitFileName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtKvitFileName.Location = New System.Drawing.Point(134, 534)
        Me.txtKvitFileName.Name = "txtKvitFileName"
        Me.txtKvitFileName.Size = New System.Drawing.Size(623, 16)
        Me.txtKvitFileName.TabIndex = 54
        Me.txtKvitFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCount
        '
        Me.txtCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCount.Location = New System.Drawing.Point(8, 534)
        Me.txtCount.Name = "txtCount"
        Me.txtCount.Size = New System.Drawing.Size(126, 16)
        Me.txtCount.TabIndex = 53
        Me.txtCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelWhite
        '
        Me.panelWhite.BackColor = System.Drawing.Color.White
        Me.panelWhite.Controls.Add(Me.btnShowReply)
        Me.panelWhite.Controls.Add(Me.btnClose)
        Me.panelWhite.Controls.Add(Me.btnLoadReply)
        Me.panelWhite.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelWhite.Location = New System.Drawing.Point(0, 552)
        Me.panelWhite.Name = "panelWhite"
        Me.panelWhite.Size = New System.Drawing.Size(764, 59)
        Me.panelWhite.TabIndex = 83
        '
        'btnShowReply
        '
        Me.btnShowReply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnShowReply.BackColor = System.Drawing.SystemColors.Control
        Me.btnShowReply.Location = New System.Drawing.Point(253, 15)
        Me.btnShowReply.Name = "btnShowReply"
        Me.btnShowReply.Size = New System.Drawing.Size(197, 32)
        Me.btnShowReply.TabIndex = 11
        Me.btnShowReply.Text = "Просмотр заключения / ЭС"
        Me.btnShowReply.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(648, 15)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(108, 32)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnLoadReply
        '
        Me.btnLoadReply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLoadReply.BackColor = System.Drawing.SystemColors.Control
        Me.btnLoadReply.Location = New System.Drawing.Point(7, 15)
        Me.btnLoadReply.Name = "btnLoadReply"
        Me.btnLoadReply.Size = New System.Drawing.Size(240, 32)
        Me.btnLoadReply.TabIndex = 10
        Me.btnLoadReply.Text = "Осуществить приём заключений / ЭС"
        Me.btnLoadReply.UseVisualStyleBackColor = False
        '
        'folderDialog
        '
        Me.folderDialog.Description = "Укажите путь к каталогу с заключениями / ЭС из ДФМиВК."
        '
        'progress
        '
        Me.progress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progress.Location = New System.Drawing.Point(134, 549)
        Me.progress.Minimum = 1
        Me.progress.Name = "progress"
        Me.progress.Size = New System.Drawing.Size(622, 1)
        Me.progress.Step = 1
        Me.progress.TabIndex = 84
        Me.progress.Value = 1
        '
        'FrmXmlDoc_1216_KVITOK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(764, 611)
        Me.Controls.Add(Me.progress)
        Me.Controls.Add(Me.panelWhite)
        Me.Controls.Add(Me.txtKvitFileName)
        Me.Controls.Add(Me.txtCount)
        Me.Controls.Add(Me.gridKVIT)
        Me.Controls.Add(Me.txtListKVIT)
        Me.Controls.Add(Me.gbToDo)
        Me.Controls.Add(Me.gbUslOtbora)
        Me.Controls.Add(Me.gbKVIT)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmXmlDoc_1216_KVITOK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Приём заключений / электронных сообщений (ЭС) из ДФМиВК"
        Me.gbKVIT.ResumeLayout(False)
        Me.gbKVIT.PerformLayout()
        Me.gbUslOtbora.ResumeLayout(False)
        Me.gbUslOtbora.PerformLayout()
        Me.gbToDo.ResumeLayout(False)
        Me.gbToDo.PerformLayout()
        CType(Me.gridKVIT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelWhite.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbKVIT As System.Windows.Forms.GroupBox
    Friend WithEvents tbFolderKVIT As System.Windows.Forms.TextBox
    Friend WithEvents txtFolderKVIT As System.Windows.Forms.Label
    Friend WithEvents btnShowFolderKVIT As System.Windows.Forms.Button
    Friend WithEvents gbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents txtES_BEG_END As System.Windows.Forms.Label
    Friend WithEvents txtKVIT_BEG_END As System.Windows.Forms.Label
    Friend WithEvents txtKVIT_END As System.Windows.Forms.Label
    Friend WithEvents dateSelectKVIT_END As System.Windows.Forms.Button
    Friend WithEvents dateKVIT_END As System.Windows.Forms.TextBox
    Friend WithEvents txtKVIT_BEG As System.Windows.Forms.Label
    Friend WithEvents dateSelectKVIT_BEG As System.Windows.Forms.Button
    Friend WithEvents dateKVIT_BEG As System.Windows.Forms.TextBox
    Friend WithEvents txtES_END As System.Windows.Forms.Label
    Friend WithEvents dateSelectES_END As System.Windows.Forms.Button
    Friend WithEvents dateES_END As System.Windows.Forms.TextBox
    Friend WithEvents txtES_BEG As System.Windows.Forms.Label
    Friend WithEvents dateSelectES_BEG As System.Windows.Forms.Button
    Friend WithEvents dateES_BEG As System.Windows.Forms.TextBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents gbToDo As System.Windows.Forms.GroupBox
    Friend WithEvents cbSaveKVIT As System.Windows.Forms.CheckBox
    Friend WithEvents tbNewDirectoryKVIT As System.Windows.Forms.TextBox
    Friend WithEvents rbDoNothing As System.Windows.Forms.RadioButton
    Friend WithEvents rbDeleteKVIT As System.Windows.Forms.RadioButton
    Friend WithEvents rbMoveKVIT As System.Windows.Forms.RadioButton
    Friend WithEvents txtListKVIT As System.Windows.Forms.Label
    Friend WithEvents gridKVIT As BCCAS.Data.GridView
    Friend WithEvents txtKvitFileName As System.Windows.Forms.Label
    Friend WithEvents txtCount As System.Windows.Forms.Label
    Friend WithEvents panelWhite As System.Windows.Forms.Panel
    Friend WithEvents btnLoadReply As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnShowReply As System.Windows.Forms.Button
    Friend WithEvents folderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents progress As System.Windows.Forms.ProgressBar
    Friend WithEvents KVIT_FILENAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_TYPE_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_KA As BCCAS.Data.GridViewDisableCheckBoxColumn
    Friend WithEvents VBK_REZ_ES As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VBK_REZ_ES_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SEND_FILENAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SEND_FILE_SIZE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SEND_FILE_D_MAKE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_DATE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_OPER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_CONTACT_INFO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_ERRORS As BCCAS.Data.GridViewTextBoxColumn
End Class

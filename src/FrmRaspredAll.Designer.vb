<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRaspredAll
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRaspredAll))
        Me.GbPS = New System.Windows.Forms.GroupBox()
        Me.btnFindPS = New System.Windows.Forms.Button()
        Me.cmbPS = New System.Windows.Forms.ComboBox()
        Me.GbResidents = New System.Windows.Forms.GroupBox()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GbRasp = New System.Windows.Forms.GroupBox()
        Me.ChkExport_Usl = New System.Windows.Forms.CheckBox()
        Me.ChkExport_Tov = New System.Windows.Forms.CheckBox()
        Me.ChkImport_Usl = New System.Windows.Forms.CheckBox()
        Me.ChkImport_Tov = New System.Windows.Forms.CheckBox()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.GbDogovor = New System.Windows.Forms.GroupBox()
        Me.btnFindDogovor = New System.Windows.Forms.Button()
        Me.cmbDogovor = New System.Windows.Forms.ComboBox()
        Me.GbPS.SuspendLayout
        Me.GbResidents.SuspendLayout
        Me.GbRasp.SuspendLayout
        Me.GbDogovor.SuspendLayout
        Me.SuspendLayout
        '
        'GbPS
        '
        Me.GbPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GbPS.Controls.Add(Me.btnFindPS)
        Me.GbPS.Controls.Add(Me.cmbPS)
        Me.GbPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.GbPS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.GbPS.Location = New System.Drawing.Point(8, 104)
        Me.GbPS.Name = "GbPS"
        Me.GbPS.Size = New System.Drawing.Size(554, 48)
        Me.GbPS.TabIndex = 7
        Me.GbPS.TabStop = false
        Me.GbPS.Text = "Номер УК ( ПС )"
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(518, 18)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 9
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Items.AddRange(New Object() {"< все >"})
        Me.cmbPS.Location = New System.Drawing.Point(8, 19)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(502, 21)
        Me.cmbPS.TabIndex = 8
        '
        'GbResidents
        '
        Me.GbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GbResidents.Controls.Add(Me.btnFindResident)
        Me.GbResidents.Controls.Add(Me.cmbResidents)
        Me.GbResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.GbResidents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.GbResidents.Location = New System.Drawing.Point(8, 8)
        Me.GbResidents.Name = "GbResidents"
        Me.GbResidents.Size = New System.Drawing.Size(554, 48)
        Me.GbResidents.TabIndex = 1
        Me.GbResidents.TabStop = false
        Me.GbResidents.Text = "Клиент Банка"
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(518, 18)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 3
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(8, 19)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(502, 21)
        Me.cmbResidents.TabIndex = 2
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.btnClose.Location = New System.Drawing.Point(469, 242)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 18
        Me.btnClose.Text = "Закрыть"
        '
        'GbRasp
        '
        Me.GbRasp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GbRasp.Controls.Add(Me.ChkExport_Usl)
        Me.GbRasp.Controls.Add(Me.ChkExport_Tov)
        Me.GbRasp.Controls.Add(Me.ChkImport_Usl)
        Me.GbRasp.Controls.Add(Me.ChkImport_Tov)
        Me.GbRasp.Controls.Add(Me.btnSelectAll)
        Me.GbRasp.Controls.Add(Me.btnClear)
        Me.GbRasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.GbRasp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.GbRasp.Location = New System.Drawing.Point(7, 152)
        Me.GbRasp.Name = "GbRasp"
        Me.GbRasp.Size = New System.Drawing.Size(554, 80)
        Me.GbRasp.TabIndex = 10
        Me.GbRasp.TabStop = false
        Me.GbRasp.Text = "Распределение"
        '
        'ChkExport_Usl
        '
        Me.ChkExport_Usl.Checked = true
        Me.ChkExport_Usl.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkExport_Usl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkExport_Usl.Location = New System.Drawing.Point(161, 48)
        Me.ChkExport_Usl.Name = "ChkExport_Usl"
        Me.ChkExport_Usl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkExport_Usl.Size = New System.Drawing.Size(136, 20)
        Me.ChkExport_Usl.TabIndex = 14
        Me.ChkExport_Usl.Text = "Экспорт услуг"
        '
        'ChkExport_Tov
        '
        Me.ChkExport_Tov.Checked = true
        Me.ChkExport_Tov.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkExport_Tov.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkExport_Tov.Location = New System.Drawing.Point(161, 24)
        Me.ChkExport_Tov.Name = "ChkExport_Tov"
        Me.ChkExport_Tov.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkExport_Tov.Size = New System.Drawing.Size(136, 20)
        Me.ChkExport_Tov.TabIndex = 12
        Me.ChkExport_Tov.Text = "Экспорт товаров"
        '
        'ChkImport_Usl
        '
        Me.ChkImport_Usl.Checked = true
        Me.ChkImport_Usl.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkImport_Usl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkImport_Usl.Location = New System.Drawing.Point(9, 48)
        Me.ChkImport_Usl.Name = "ChkImport_Usl"
        Me.ChkImport_Usl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkImport_Usl.Size = New System.Drawing.Size(136, 20)
        Me.ChkImport_Usl.TabIndex = 13
        Me.ChkImport_Usl.Text = "Импорт услуг"
        '
        'ChkImport_Tov
        '
        Me.ChkImport_Tov.Checked = true
        Me.ChkImport_Tov.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkImport_Tov.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkImport_Tov.Location = New System.Drawing.Point(9, 24)
        Me.ChkImport_Tov.Name = "ChkImport_Tov"
        Me.ChkImport_Tov.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkImport_Tov.Size = New System.Drawing.Size(136, 20)
        Me.ChkImport_Tov.TabIndex = 11
        Me.ChkImport_Tov.Text = "Импорт товаров"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.btnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAll.Location = New System.Drawing.Point(432, 19)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(112, 23)
        Me.btnSelectAll.TabIndex = 15
        Me.btnSelectAll.Text = "Выбрать все"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(432, 48)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(112, 23)
        Me.btnClear.TabIndex = 16
        Me.btnClear.Text = "Отменить все"
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.btnRun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRun.Location = New System.Drawing.Point(370, 242)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(93, 23)
        Me.btnRun.TabIndex = 17
        Me.btnRun.Text = "Выполнить"
        '
        'GbDogovor
        '
        Me.GbDogovor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GbDogovor.Controls.Add(Me.btnFindDogovor)
        Me.GbDogovor.Controls.Add(Me.cmbDogovor)
        Me.GbDogovor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.GbDogovor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.GbDogovor.Location = New System.Drawing.Point(7, 56)
        Me.GbDogovor.Name = "GbDogovor"
        Me.GbDogovor.Size = New System.Drawing.Size(554, 48)
        Me.GbDogovor.TabIndex = 4
        Me.GbDogovor.TabStop = false
        Me.GbDogovor.Text = "Номер контракта"
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.Location = New System.Drawing.Point(518, 18)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(26, 23)
        Me.btnFindDogovor.TabIndex = 6
        '
        'cmbDogovor
        '
        Me.cmbDogovor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmbDogovor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDogovor.Items.AddRange(New Object() {"< все >"})
        Me.cmbDogovor.Location = New System.Drawing.Point(8, 19)
        Me.cmbDogovor.Name = "cmbDogovor"
        Me.cmbDogovor.Size = New System.Drawing.Size(502, 21)
        Me.cmbDogovor.TabIndex = 5
        '
        'FrmRaspredAll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(569, 274)
        Me.Controls.Add(Me.GbDogovor)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.GbRasp)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GbPS)
        Me.Controls.Add(Me.GbResidents)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.MinimumSize = New System.Drawing.Size(585, 312)
        Me.Name = "FrmRaspredAll"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Массовое распределение ПД на Платежи"
        Me.GbPS.ResumeLayout(false)
        Me.GbResidents.ResumeLayout(false)
        Me.GbRasp.ResumeLayout(false)
        Me.GbDogovor.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GbRasp As System.Windows.Forms.GroupBox
    Friend WithEvents ChkImport_Tov As System.Windows.Forms.CheckBox
    Friend WithEvents ChkImport_Usl As System.Windows.Forms.CheckBox
    Friend WithEvents ChkExport_Tov As System.Windows.Forms.CheckBox
    Friend WithEvents ChkExport_Usl As System.Windows.Forms.CheckBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents GbPS As System.Windows.Forms.GroupBox
    Friend WithEvents GbResidents As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindDogovor As System.Windows.Forms.Button
    Friend WithEvents cmbDogovor As System.Windows.Forms.ComboBox
    Friend WithEvents GbDogovor As System.Windows.Forms.GroupBox
End Class

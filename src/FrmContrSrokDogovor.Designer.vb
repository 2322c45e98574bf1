<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmContrSrokDogovor
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnPrintPrinter As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnPrintWindow As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkExport As System.Windows.Forms.CheckBox
    Friend WithEvents ChkImport As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnSrok_All As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnSrok_Out As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GbResidents As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents GbDOGOVOR As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindDogovor As System.Windows.Forms.Button
    Friend WithEvents cmbDOGOVOR As System.Windows.Forms.ComboBox
    Friend WithEvents RadioBtnRaspred_All As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnRaspred_NotRasp As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnRaspred_Full As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnRaspred_Part As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmContrSrokDogovor))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioBtnPrintPrinter = New System.Windows.Forms.RadioButton
        Me.RadioBtnPrintWindow = New System.Windows.Forms.RadioButton
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ChkExport = New System.Windows.Forms.CheckBox
        Me.ChkImport = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.RadioBtnRaspred_All = New System.Windows.Forms.RadioButton
        Me.RadioBtnRaspred_NotRasp = New System.Windows.Forms.RadioButton
        Me.RadioBtnRaspred_Full = New System.Windows.Forms.RadioButton
        Me.RadioBtnRaspred_Part = New System.Windows.Forms.RadioButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.RadioBtnSrok_All = New System.Windows.Forms.RadioButton
        Me.RadioBtnSrok_Out = New System.Windows.Forms.RadioButton
        Me.GbDOGOVOR = New System.Windows.Forms.GroupBox
        Me.btnFindDogovor = New System.Windows.Forms.Button
        Me.cmbDOGOVOR = New System.Windows.Forms.ComboBox
        Me.GbResidents = New System.Windows.Forms.GroupBox
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GbDOGOVOR.SuspendLayout()
        Me.GbResidents.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.RadioBtnPrintPrinter)
        Me.GroupBox3.Controls.Add(Me.RadioBtnPrintWindow)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 312)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(616, 48)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Способы печати"
        '
        'RadioBtnPrintPrinter
        '
        Me.RadioBtnPrintPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrintPrinter.Location = New System.Drawing.Point(296, 18)
        Me.RadioBtnPrintPrinter.Name = "RadioBtnPrintPrinter"
        Me.RadioBtnPrintPrinter.Size = New System.Drawing.Size(140, 17)
        Me.RadioBtnPrintPrinter.TabIndex = 21
        Me.RadioBtnPrintPrinter.Text = "Печать на принтер"
        '
        'RadioBtnPrintWindow
        '
        Me.RadioBtnPrintWindow.Checked = True
        Me.RadioBtnPrintWindow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrintWindow.Location = New System.Drawing.Point(16, 18)
        Me.RadioBtnPrintWindow.Name = "RadioBtnPrintWindow"
        Me.RadioBtnPrintWindow.Size = New System.Drawing.Size(120, 17)
        Me.RadioBtnPrintWindow.TabIndex = 20
        Me.RadioBtnPrintWindow.TabStop = True
        Me.RadioBtnPrintWindow.Text = "Печать в окно"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(7, 375)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(93, 23)
        Me.btnPrint.TabIndex = 22
        Me.btnPrint.Text = "Выполнить"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(532, 375)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 23
        Me.btnClose.Text = "Закрыть"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.ChkExport)
        Me.GroupBox1.Controls.Add(Me.ChkImport)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(617, 96)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Контроль"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(16, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(592, 40)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'ChkExport
        '
        Me.ChkExport.Checked = True
        Me.ChkExport.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkExport.Location = New System.Drawing.Point(304, 16)
        Me.ChkExport.Name = "ChkExport"
        Me.ChkExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkExport.Size = New System.Drawing.Size(256, 20)
        Me.ChkExport.TabIndex = 9
        Me.ChkExport.Text = "Экспорт товаров и Экспорт услуг"
        '
        'ChkImport
        '
        Me.ChkImport.Checked = True
        Me.ChkImport.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkImport.Location = New System.Drawing.Point(16, 16)
        Me.ChkImport.Name = "ChkImport"
        Me.ChkImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkImport.Size = New System.Drawing.Size(264, 20)
        Me.ChkImport.TabIndex = 8
        Me.ChkImport.Text = "Импорт товаров и Импорт услуг"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.RadioBtnRaspred_All)
        Me.GroupBox5.Controls.Add(Me.RadioBtnRaspred_NotRasp)
        Me.GroupBox5.Controls.Add(Me.RadioBtnRaspred_Full)
        Me.GroupBox5.Controls.Add(Me.RadioBtnRaspred_Part)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 192)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(616, 72)
        Me.GroupBox5.TabIndex = 11
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Распределение"
        '
        'RadioBtnRaspred_All
        '
        Me.RadioBtnRaspred_All.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnRaspred_All.Location = New System.Drawing.Point(296, 48)
        Me.RadioBtnRaspred_All.Name = "RadioBtnRaspred_All"
        Me.RadioBtnRaspred_All.Size = New System.Drawing.Size(244, 17)
        Me.RadioBtnRaspred_All.TabIndex = 15
        Me.RadioBtnRaspred_All.Text = "Любые"
        '
        'RadioBtnRaspred_NotRasp
        '
        Me.RadioBtnRaspred_NotRasp.Checked = True
        Me.RadioBtnRaspred_NotRasp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnRaspred_NotRasp.Location = New System.Drawing.Point(16, 48)
        Me.RadioBtnRaspred_NotRasp.Name = "RadioBtnRaspred_NotRasp"
        Me.RadioBtnRaspred_NotRasp.Size = New System.Drawing.Size(200, 17)
        Me.RadioBtnRaspred_NotRasp.TabIndex = 14
        Me.RadioBtnRaspred_NotRasp.TabStop = True
        Me.RadioBtnRaspred_NotRasp.Text = "Нераспределенные"
        '
        'RadioBtnRaspred_Full
        '
        Me.RadioBtnRaspred_Full.Checked = False
        Me.RadioBtnRaspred_Full.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnRaspred_Full.Location = New System.Drawing.Point(16, 24)
        Me.RadioBtnRaspred_Full.Name = "RadioBtnRaspred_Full"
        Me.RadioBtnRaspred_Full.Size = New System.Drawing.Size(200, 17)
        Me.RadioBtnRaspred_Full.TabIndex = 12
        Me.RadioBtnRaspred_Full.TabStop = True
        Me.RadioBtnRaspred_Full.Text = "Полностью распределенные"
        '
        'RadioBtnRaspred_Part
        '
        Me.RadioBtnRaspred_Part.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnRaspred_Part.Location = New System.Drawing.Point(296, 24)
        Me.RadioBtnRaspred_Part.Name = "RadioBtnRaspred_Part"
        Me.RadioBtnRaspred_Part.Size = New System.Drawing.Size(244, 17)
        Me.RadioBtnRaspred_Part.TabIndex = 13
        Me.RadioBtnRaspred_Part.Text = "Частично распределенные"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.RadioBtnSrok_All)
        Me.GroupBox6.Controls.Add(Me.RadioBtnSrok_Out)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 264)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(616, 48)
        Me.GroupBox6.TabIndex = 16
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Контрактный срок"
        '
        'RadioBtnSrok_All
        '
        Me.RadioBtnSrok_All.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnSrok_All.Location = New System.Drawing.Point(296, 18)
        Me.RadioBtnSrok_All.Name = "RadioBtnSrok_All"
        Me.RadioBtnSrok_All.Size = New System.Drawing.Size(140, 17)
        Me.RadioBtnSrok_All.TabIndex = 18
        Me.RadioBtnSrok_All.Text = "Все"
        '
        'RadioBtnSrok_Out
        '
        Me.RadioBtnSrok_Out.Checked = True
        Me.RadioBtnSrok_Out.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnSrok_Out.Location = New System.Drawing.Point(16, 18)
        Me.RadioBtnSrok_Out.Name = "RadioBtnSrok_Out"
        Me.RadioBtnSrok_Out.Size = New System.Drawing.Size(264, 17)
        Me.RadioBtnSrok_Out.TabIndex = 17
        Me.RadioBtnSrok_Out.TabStop = True
        Me.RadioBtnSrok_Out.Text = "С истекшим контрактным сроком"
        '
        'GbDOGOVOR
        '
        Me.GbDOGOVOR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbDOGOVOR.Controls.Add(Me.btnFindDogovor)
        Me.GbDOGOVOR.Controls.Add(Me.cmbDOGOVOR)
        Me.GbDOGOVOR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbDOGOVOR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbDOGOVOR.Location = New System.Drawing.Point(8, 48)
        Me.GbDOGOVOR.Name = "GbDOGOVOR"
        Me.GbDOGOVOR.Size = New System.Drawing.Size(616, 48)
        Me.GbDOGOVOR.TabIndex = 4
        Me.GbDOGOVOR.TabStop = False
        Me.GbDOGOVOR.Text = "Контракт"
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFindDogovor.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.Location = New System.Drawing.Point(584, 15)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(26, 23)
        Me.btnFindDogovor.TabIndex = 6
        '
        'cmbDOGOVOR
        '
        Me.cmbDOGOVOR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDOGOVOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDOGOVOR.Location = New System.Drawing.Point(8, 16)
        Me.cmbDOGOVOR.Name = "cmbDOGOVOR"
        Me.cmbDOGOVOR.Size = New System.Drawing.Size(568, 21)
        Me.cmbDOGOVOR.TabIndex = 5
        '
        'GbResidents
        '
        Me.GbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbResidents.Controls.Add(Me.btnFindResident)
        Me.GbResidents.Controls.Add(Me.cmbResidents)
        Me.GbResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbResidents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbResidents.Location = New System.Drawing.Point(8, 0)
        Me.GbResidents.Name = "GbResidents"
        Me.GbResidents.Size = New System.Drawing.Size(616, 48)
        Me.GbResidents.TabIndex = 1
        Me.GbResidents.TabStop = False
        Me.GbResidents.Text = "Клиент Банка"
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(584, 15)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 3
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(8, 16)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(568, 21)
        Me.cmbResidents.TabIndex = 2
        '
        'FrmContrSrokDogovor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(630, 402)
        Me.Controls.Add(Me.GbDOGOVOR)
        Me.Controls.Add(Me.GbResidents)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox6)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(646, 440)
        Me.Name = "FrmContrSrokDogovor"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Контроль контрактных сроков по Контрактам"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GbDOGOVOR.ResumeLayout(False)
        Me.GbResidents.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

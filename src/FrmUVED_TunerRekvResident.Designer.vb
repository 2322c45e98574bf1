<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUVED_TunerRekvResident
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

    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbREKV As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ChkListPR_REZ As System.Windows.Forms.CheckedListBox
    Friend WithEvents ChkListTYPE As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnAllResidents As System.Windows.Forms.Button
    Friend WithEvents rbtnByREKV As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnByLIST As System.Windows.Forms.RadioButton
    Friend WithEvents gbLIST As System.Windows.Forms.GroupBox
    Friend WithEvents chkListResidents As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnSelectAllSPR As System.Windows.Forms.Button
    Friend WithEvents btnUnSelectAllSPR As System.Windows.Forms.Button
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUVED_TunerRekvResident))
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.gbREKV = New System.Windows.Forms.GroupBox
        Me.btnAllResidents = New System.Windows.Forms.Button
        Me.ChkListTYPE = New System.Windows.Forms.CheckedListBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.ChkListPR_REZ = New System.Windows.Forms.CheckedListBox
        Me.rbtnByREKV = New System.Windows.Forms.RadioButton
        Me.rbtnByLIST = New System.Windows.Forms.RadioButton
        Me.gbLIST = New System.Windows.Forms.GroupBox
        Me.btnFindG = New System.Windows.Forms.Button
        Me.cmbGroups = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.btnUnSelectAllSPR = New System.Windows.Forms.Button
        Me.btnSelectAllSPR = New System.Windows.Forms.Button
        Me.chkListResidents = New System.Windows.Forms.CheckedListBox
        Me.gbREKV.SuspendLayout()
        Me.gbLIST.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(450, 544)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Сохранить"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExit.Location = New System.Drawing.Point(549, 544)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 8
        Me.btnExit.Text = "Закрыть"
        '
        'gbREKV
        '
        Me.gbREKV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbREKV.Controls.Add(Me.btnAllResidents)
        Me.gbREKV.Controls.Add(Me.ChkListTYPE)
        Me.gbREKV.Controls.Add(Me.Label25)
        Me.gbREKV.Controls.Add(Me.Label24)
        Me.gbREKV.Controls.Add(Me.ChkListPR_REZ)
        Me.gbREKV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbREKV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbREKV.Location = New System.Drawing.Point(8, 45)
        Me.gbREKV.Name = "gbREKV"
        Me.gbREKV.Size = New System.Drawing.Size(633, 192)
        Me.gbREKV.TabIndex = 2
        Me.gbREKV.TabStop = False
        Me.gbREKV.Text = "Реквизиты Клиента Банка"
        '
        'btnAllResidents
        '
        Me.btnAllResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnAllResidents.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAllResidents.Location = New System.Drawing.Point(8, 158)
        Me.btnAllResidents.Name = "btnAllResidents"
        Me.btnAllResidents.Size = New System.Drawing.Size(152, 23)
        Me.btnAllResidents.TabIndex = 54
        Me.btnAllResidents.Text = "Все Клиенты Банка"
        '
        'ChkListTYPE
        '
        Me.ChkListTYPE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkListTYPE.BackColor = System.Drawing.SystemColors.Control
        Me.ChkListTYPE.CheckOnClick = True
        Me.ChkListTYPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkListTYPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkListTYPE.HorizontalScrollbar = True
        Me.ChkListTYPE.Location = New System.Drawing.Point(168, 80)
        Me.ChkListTYPE.Name = "ChkListTYPE"
        Me.ChkListTYPE.Size = New System.Drawing.Size(457, 100)
        Me.ChkListTYPE.TabIndex = 4
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 80)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(152, 20)
        Me.Label25.TabIndex = 52
        Me.Label25.Text = "Тип Клиента Банка"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(8, 20)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(152, 20)
        Me.Label24.TabIndex = 51
        Me.Label24.Text = "Резидент / нерезидент"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkListPR_REZ
        '
        Me.ChkListPR_REZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkListPR_REZ.BackColor = System.Drawing.SystemColors.Control
        Me.ChkListPR_REZ.CheckOnClick = True
        Me.ChkListPR_REZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkListPR_REZ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkListPR_REZ.HorizontalScrollbar = True
        Me.ChkListPR_REZ.Location = New System.Drawing.Point(168, 20)
        Me.ChkListPR_REZ.Name = "ChkListPR_REZ"
        Me.ChkListPR_REZ.Size = New System.Drawing.Size(457, 52)
        Me.ChkListPR_REZ.TabIndex = 3
        '
        'rbtnByREKV
        '
        Me.rbtnByREKV.Checked = True
        Me.rbtnByREKV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnByREKV.Location = New System.Drawing.Point(8, 12)
        Me.rbtnByREKV.Name = "rbtnByREKV"
        Me.rbtnByREKV.Size = New System.Drawing.Size(186, 17)
        Me.rbtnByREKV.TabIndex = 0
        Me.rbtnByREKV.TabStop = True
        Me.rbtnByREKV.Text = "по реквизитам Клиента Банка"
        '
        'rbtnByLIST
        '
        Me.rbtnByLIST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnByLIST.Location = New System.Drawing.Point(203, 12)
        Me.rbtnByLIST.Name = "rbtnByLIST"
        Me.rbtnByLIST.Size = New System.Drawing.Size(245, 17)
        Me.rbtnByLIST.TabIndex = 1
        Me.rbtnByLIST.Text = "по списку Клиентов Банка"
        '
        'gbLIST
        '
        Me.gbLIST.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbLIST.Controls.Add(Me.btnFindG)
        Me.gbLIST.Controls.Add(Me.cmbGroups)
        Me.gbLIST.Controls.Add(Me.Label29)
        Me.gbLIST.Controls.Add(Me.btnFindResident)
        Me.gbLIST.Controls.Add(Me.btnUnSelectAllSPR)
        Me.gbLIST.Controls.Add(Me.btnSelectAllSPR)
        Me.gbLIST.Controls.Add(Me.chkListResidents)
        Me.gbLIST.Enabled = False
        Me.gbLIST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbLIST.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbLIST.Location = New System.Drawing.Point(9, 243)
        Me.gbLIST.Name = "gbLIST"
        Me.gbLIST.Size = New System.Drawing.Size(633, 295)
        Me.gbLIST.TabIndex = 5
        Me.gbLIST.TabStop = False
        Me.gbLIST.Text = "Список Клиентов Банка"
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(599, 18)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 139
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(167, 19)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(423, 21)
        Me.cmbGroups.TabIndex = 137
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(7, 19)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(152, 20)
        Me.Label29.TabIndex = 138
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(599, 263)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 9
        Me.btnFindResident.TabStop = False
        '
        'btnUnSelectAllSPR
        '
        Me.btnUnSelectAllSPR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUnSelectAllSPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnUnSelectAllSPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUnSelectAllSPR.Location = New System.Drawing.Point(105, 263)
        Me.btnUnSelectAllSPR.Name = "btnUnSelectAllSPR"
        Me.btnUnSelectAllSPR.Size = New System.Drawing.Size(93, 23)
        Me.btnUnSelectAllSPR.TabIndex = 8
        Me.btnUnSelectAllSPR.TabStop = False
        Me.btnUnSelectAllSPR.Text = "Отменить все"
        '
        'btnSelectAllSPR
        '
        Me.btnSelectAllSPR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAllSPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelectAllSPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAllSPR.Location = New System.Drawing.Point(6, 263)
        Me.btnSelectAllSPR.Name = "btnSelectAllSPR"
        Me.btnSelectAllSPR.Size = New System.Drawing.Size(93, 23)
        Me.btnSelectAllSPR.TabIndex = 7
        Me.btnSelectAllSPR.TabStop = False
        Me.btnSelectAllSPR.Text = "Выбрать все"
        '
        'chkListResidents
        '
        Me.chkListResidents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkListResidents.CheckOnClick = True
        Me.chkListResidents.HorizontalScrollbar = True
        Me.chkListResidents.Location = New System.Drawing.Point(7, 46)
        Me.chkListResidents.Name = "chkListResidents"
        Me.chkListResidents.Size = New System.Drawing.Size(617, 199)
        Me.chkListResidents.Sorted = True
        Me.chkListResidents.TabIndex = 6
        Me.chkListResidents.TabStop = False
        Me.chkListResidents.ThreeDCheckBoxes = True
        '
        'FrmUVED_TunerRekvResident
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(651, 573)
        Me.Controls.Add(Me.gbLIST)
        Me.Controls.Add(Me.rbtnByLIST)
        Me.Controls.Add(Me.rbtnByREKV)
        Me.Controls.Add(Me.gbREKV)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUVED_TunerRekvResident"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Условия отбора информации для формирования писем"
        Me.gbREKV.ResumeLayout(False)
        Me.gbLIST.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

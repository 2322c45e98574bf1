<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSPR_CONFIRM_PRIM_VBK_PR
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSPR_CONFIRM_PRIM_VBK_PR))
        Me.gbPRIM = New System.Windows.Forms.GroupBox()
        Me.BtnClrPrimVBK = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbPRIM_VBK = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbPRIM_PR = New System.Windows.Forms.TextBox()
        Me.gbVEKS = New System.Windows.Forms.GroupBox()
        Me.tbPR1_DU = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tbPR_DU = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbPRIM.SuspendLayout()
        Me.gbVEKS.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbPRIM
        '
        Me.gbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPRIM.Controls.Add(Me.BtnClrPrimVBK)
        Me.gbPRIM.Controls.Add(Me.Label3)
        Me.gbPRIM.Controls.Add(Me.tbPRIM_VBK)
        Me.gbPRIM.Controls.Add(Me.Label2)
        Me.gbPRIM.Controls.Add(Me.Label1)
        Me.gbPRIM.Controls.Add(Me.tbPRIM_PR)
        Me.gbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPRIM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPRIM.Location = New System.Drawing.Point(12, 162)
        Me.gbPRIM.Name = "gbPRIM"
        Me.gbPRIM.Size = New System.Drawing.Size(734, 132)
        Me.gbPRIM.TabIndex = 11
        Me.gbPRIM.TabStop = False
        Me.gbPRIM.Text = "Примечание (для ВБК и СПД)"
        '
        'BtnClrPrimVBK
        '
        Me.BtnClrPrimVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClrPrimVBK.Image = My.Resources.Resources.img_Clear_16x16
        Me.BtnClrPrimVBK.Location = New System.Drawing.Point(698, 99)
        Me.BtnClrPrimVBK.Name = "BtnClrPrimVBK"
        Me.BtnClrPrimVBK.Size = New System.Drawing.Size(26, 22)
        Me.BtnClrPrimVBK.TabIndex = 136
        Me.BtnClrPrimVBK.TabStop = False
        Me.BtnClrPrimVBK.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(316, 20)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Дополнительная информация для ВБК и СПД"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM_VBK
        '
        Me.tbPRIM_VBK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_VBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM_VBK.Location = New System.Drawing.Point(336, 100)
        Me.tbPRIM_VBK.MaxLength = 500
        Me.tbPRIM_VBK.Name = "tbPRIM_VBK"
        Me.tbPRIM_VBK.Size = New System.Drawing.Size(356, 20)
        Me.tbPRIM_VBK.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(333, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 20)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "//"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(316, 57)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Информация о Признаке особенностей учёта информации по ДТ и Признаке завышения ст" & _
    "оимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM_PR
        '
        Me.tbPRIM_PR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_PR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM_PR.Location = New System.Drawing.Point(336, 20)
        Me.tbPRIM_PR.MaxLength = 10
        Me.tbPRIM_PR.Name = "tbPRIM_PR"
        Me.tbPRIM_PR.ReadOnly = True
        Me.tbPRIM_PR.Size = New System.Drawing.Size(356, 20)
        Me.tbPRIM_PR.TabIndex = 4
        Me.tbPRIM_PR.TabStop = False
        '
        'gbVEKS
        '
        Me.gbVEKS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbVEKS.Controls.Add(Me.tbPR1_DU)
        Me.gbVEKS.Controls.Add(Me.Label25)
        Me.gbVEKS.Controls.Add(Me.tbPR_DU)
        Me.gbVEKS.Controls.Add(Me.Label23)
        Me.gbVEKS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbVEKS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbVEKS.Location = New System.Drawing.Point(12, 8)
        Me.gbVEKS.Name = "gbVEKS"
        Me.gbVEKS.Size = New System.Drawing.Size(734, 148)
        Me.gbVEKS.TabIndex = 0
        Me.gbVEKS.TabStop = False
        Me.gbVEKS.Text = "Информация о Признаке особенностей учёта информации по ДТ и Признаке завышения ст" & _
    "оимости ввозимых на территорию РФ товаров относительно их рыночной стоимости "
        '
        'tbPR1_DU
        '
        Me.tbPR1_DU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPR1_DU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPR1_DU.Location = New System.Drawing.Point(336, 78)
        Me.tbPR1_DU.Name = "tbPR1_DU"
        Me.tbPR1_DU.ReadOnly = True
        Me.tbPR1_DU.Size = New System.Drawing.Size(356, 20)
        Me.tbPR1_DU.TabIndex = 61
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 78)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(316, 45)
        Me.Label25.TabIndex = 60
        Me.Label25.Text = "Признак завышения стоимости ввозимых на территорию РФ товаров относительно их рын" & _
    "очной стоимости"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPR_DU
        '
        Me.tbPR_DU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPR_DU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPR_DU.Location = New System.Drawing.Point(336, 35)
        Me.tbPR_DU.Multiline = True
        Me.tbPR_DU.Name = "tbPR_DU"
        Me.tbPR_DU.ReadOnly = True
        Me.tbPR_DU.Size = New System.Drawing.Size(356, 37)
        Me.tbPR_DU.TabIndex = 57
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(8, 35)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(316, 20)
        Me.Label23.TabIndex = 56
        Me.Label23.Text = "Признак особенностей учёта информации по ДТ"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(595, 301)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(152, 23)
        Me.btnExit.TabIndex = 13
        Me.btnExit.Text = "Закрыть"
        '
        'FrmSPR_CONFIRM_PRIM_VBK_PR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 331)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbVEKS)
        Me.Controls.Add(Me.gbPRIM)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmSPR_CONFIRM_PRIM_VBK_PR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Подробности примечания для ВБК и СПД"
        Me.gbPRIM.ResumeLayout(False)
        Me.gbPRIM.PerformLayout()
        Me.gbVEKS.ResumeLayout(False)
        Me.gbVEKS.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbPRIM As System.Windows.Forms.GroupBox
    Friend WithEvents tbPRIM_PR As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM_VBK As System.Windows.Forms.TextBox
    Friend WithEvents gbVEKS As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents BtnClrPrimVBK As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tbPR_DU As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tbPR1_DU As System.Windows.Forms.TextBox
End Class

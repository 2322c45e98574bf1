<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm4498U_TYPES_VIOLATIONS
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm4498U_TYPES_VIOLATIONS))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbN_PUNKT = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbSUBPARAGRAPH_NUMBER = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbARTICLE_NUMBER = New System.Windows.Forms.TextBox()
        Me.tbPARAGRAPH_NUMBER = New System.Windows.Forms.TextBox()
        Me.tbARTICLE_PART_NUMBER = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbNAME_REGULATORY_ACT = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbN_ACCEPT_AKT = New System.Windows.Forms.TextBox()
        Me.tbD_ACCEPT_AKT = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.GroupBox1)
        Me.GroupBox3.Controls.Add(Me.tbNAME_REGULATORY_ACT)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.tbN_ACCEPT_AKT)
        Me.GroupBox3.Controls.Add(Me.tbD_ACCEPT_AKT)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(692, 257)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Норма нормативного правового акта"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tbN_PUNKT)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.tbSUBPARAGRAPH_NUMBER)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.tbARTICLE_NUMBER)
        Me.GroupBox1.Controls.Add(Me.tbPARAGRAPH_NUMBER)
        Me.GroupBox1.Controls.Add(Me.tbARTICLE_PART_NUMBER)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 91)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(692, 166)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'tbN_PUNKT
        '
        Me.tbN_PUNKT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PUNKT.Location = New System.Drawing.Point(6, 125)
        Me.tbN_PUNKT.MaxLength = 100
        Me.tbN_PUNKT.Name = "tbN_PUNKT"
        Me.tbN_PUNKT.ReadOnly = True
        Me.tbN_PUNKT.Size = New System.Drawing.Size(678, 20)
        Me.tbN_PUNKT.TabIndex = 9
        Me.tbN_PUNKT.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 20)
        Me.Label3.TabIndex = 108
        Me.Label3.Text = "Номер части статьи      "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUBPARAGRAPH_NUMBER
        '
        Me.tbSUBPARAGRAPH_NUMBER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUBPARAGRAPH_NUMBER.Location = New System.Drawing.Point(165, 90)
        Me.tbSUBPARAGRAPH_NUMBER.MaxLength = 100
        Me.tbSUBPARAGRAPH_NUMBER.Name = "tbSUBPARAGRAPH_NUMBER"
        Me.tbSUBPARAGRAPH_NUMBER.Size = New System.Drawing.Size(519, 20)
        Me.tbSUBPARAGRAPH_NUMBER.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 20)
        Me.Label2.TabIndex = 106
        Me.Label2.Text = "Номер статьи"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(151, 20)
        Me.Label5.TabIndex = 112
        Me.Label5.Text = "Номер подпункта"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbARTICLE_NUMBER
        '
        Me.tbARTICLE_NUMBER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbARTICLE_NUMBER.Location = New System.Drawing.Point(165, 15)
        Me.tbARTICLE_NUMBER.MaxLength = 100
        Me.tbARTICLE_NUMBER.Name = "tbARTICLE_NUMBER"
        Me.tbARTICLE_NUMBER.Size = New System.Drawing.Size(519, 20)
        Me.tbARTICLE_NUMBER.TabIndex = 5
        '
        'tbPARAGRAPH_NUMBER
        '
        Me.tbPARAGRAPH_NUMBER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPARAGRAPH_NUMBER.Location = New System.Drawing.Point(165, 65)
        Me.tbPARAGRAPH_NUMBER.MaxLength = 100
        Me.tbPARAGRAPH_NUMBER.Name = "tbPARAGRAPH_NUMBER"
        Me.tbPARAGRAPH_NUMBER.Size = New System.Drawing.Size(519, 20)
        Me.tbPARAGRAPH_NUMBER.TabIndex = 7
        '
        'tbARTICLE_PART_NUMBER
        '
        Me.tbARTICLE_PART_NUMBER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbARTICLE_PART_NUMBER.Location = New System.Drawing.Point(165, 40)
        Me.tbARTICLE_PART_NUMBER.MaxLength = 100
        Me.tbARTICLE_PART_NUMBER.Name = "tbARTICLE_PART_NUMBER"
        Me.tbARTICLE_PART_NUMBER.Size = New System.Drawing.Size(519, 20)
        Me.tbARTICLE_PART_NUMBER.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(151, 20)
        Me.Label4.TabIndex = 110
        Me.Label4.Text = "Номер пункта  "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNAME_REGULATORY_ACT
        '
        Me.tbNAME_REGULATORY_ACT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAME_REGULATORY_ACT.Location = New System.Drawing.Point(165, 19)
        Me.tbNAME_REGULATORY_ACT.MaxLength = 2000
        Me.tbNAME_REGULATORY_ACT.Name = "tbNAME_REGULATORY_ACT"
        Me.tbNAME_REGULATORY_ACT.Size = New System.Drawing.Size(519, 20)
        Me.tbNAME_REGULATORY_ACT.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(151, 20)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "Наименование "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_ACCEPT_AKT
        '
        Me.tbN_ACCEPT_AKT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_ACCEPT_AKT.Location = New System.Drawing.Point(165, 69)
        Me.tbN_ACCEPT_AKT.MaxLength = 100
        Me.tbN_ACCEPT_AKT.Name = "tbN_ACCEPT_AKT"
        Me.tbN_ACCEPT_AKT.Size = New System.Drawing.Size(519, 20)
        Me.tbN_ACCEPT_AKT.TabIndex = 3
        '
        'tbD_ACCEPT_AKT
        '
        Me.tbD_ACCEPT_AKT.Location = New System.Drawing.Point(165, 44)
        Me.tbD_ACCEPT_AKT.MaxLength = 10
        Me.tbD_ACCEPT_AKT.Name = "tbD_ACCEPT_AKT"
        Me.tbD_ACCEPT_AKT.Size = New System.Drawing.Size(94, 20)
        Me.tbD_ACCEPT_AKT.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 69)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(151, 20)
        Me.Label22.TabIndex = 98
        Me.Label22.Text = "Номер "
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 44)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(151, 20)
        Me.Label25.TabIndex = 100
        Me.Label25.Text = "Дата принятия "
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAdd
        '
        Me.BtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd.Location = New System.Drawing.Point(8, 275)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(93, 23)
        Me.BtnAdd.TabIndex = 10
        Me.BtnAdd.Text = "Добавить"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(607, 275)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 11
        Me.BtnExit.Text = "Выход"
        '
        'Frm4498U_TYPES_VIOLATIONS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(704, 306)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.GroupBox3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(362, 196)
        Me.Name = "Frm4498U_TYPES_VIOLATIONS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Норма нормативного правового акта"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tbN_ACCEPT_AKT As System.Windows.Forms.TextBox
    Friend WithEvents tbD_ACCEPT_AKT As System.Windows.Forms.TextBox
    Friend WithEvents tbN_PUNKT As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbSUBPARAGRAPH_NUMBER As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbARTICLE_NUMBER As System.Windows.Forms.TextBox
    Friend WithEvents tbPARAGRAPH_NUMBER As System.Windows.Forms.TextBox
    Friend WithEvents tbARTICLE_PART_NUMBER As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbNAME_REGULATORY_ACT As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class

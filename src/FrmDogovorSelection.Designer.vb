<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDogovorSelection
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
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        gridDogovor = New BCCAS.Data.GridView()
        grbDogovor = New System.Windows.Forms.GroupBox()
        btnSelect = New System.Windows.Forms.Button()
        btnClose = New System.Windows.Forms.Button()
        GroupBox1 = New System.Windows.Forms.GroupBox()
        lbVID_KONTR = New System.Windows.Forms.Label()
        cmbVID_KONTR = New System.Windows.Forms.ComboBox()
        chkCurDogovor = New System.Windows.Forms.CheckBox()
        chkLastNPP = New System.Windows.Forms.CheckBox()
        DOG_ID = New BCCAS.Data.GridViewTextBoxColumn()
        DOG_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        VID_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        NAMEVID = New BCCAS.Data.GridViewTextBoxColumn()
        N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        N_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn()
        D_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn()
        KVALK = New BCCAS.Data.GridViewTextBoxColumn()
        SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        D_END = New BCCAS.Data.GridViewTextBoxColumn()
        N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        NAMEP = New BCCAS.Data.GridViewTextBoxColumn()
        KODS = New BCCAS.Data.GridViewTextBoxColumn()
        R3_G7 = New BCCAS.Data.GridViewTextBoxColumn()
        F2_R3_G8 = New BCCAS.Data.GridViewTextBoxColumn()
        F2_R3_G10___F2_R3_1_G9 = New BCCAS.Data.GridViewTextBoxColumn()
        PRIM = New BCCAS.Data.GridViewTextBoxColumn()
       CType(gridDogovor, System.ComponentModel.ISupportInitialize).BeginInit()
       grbDogovor.SuspendLayout()
       GroupBox1.SuspendLayout()
       SuspendLayout()
        '
        'gridDogovor
        '
        gridDogovor.AllowUserToAddRows = False
        gridDogovor.AllowUserToDeleteRows = False
        gridDogovor.AllowUserToOrderColumns = True
        gridDogovor.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = Color.LightGray
        gridDogovor.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        gridDogovor.BackgroundColor = Color.LightGray
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = SystemColors.Control
        DataGridViewCellStyle2.Font = New Font("Segoe UI", 8.25F, FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = DataGridViewTriState.[True]
        gridDogovor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        gridDogovor.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        gridDogovor.Columns.AddRange(New DataGridViewColumn() {DOG_ID, DOG_NPP, VID_KONTR, NAMEVID, N_KONTR, D_KONTR, N_DOPSOGL, D_DOPSOGL, KVALK, SUMK, D_END, N_PS, D_PS, D_CLOSE, NAMEP, KODS, R3_G7, F2_R3_G8, F2_R3_G10___F2_R3_1_G9, PRIM})
        DataGridViewCellStyle3.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = SystemColors.Window
        DataGridViewCellStyle3.Font = New Font("Segoe UI", 8.25F)
        DataGridViewCellStyle3.ForeColor = Color.FromArgb(CByte(0), CByte(102), CByte(204))
        DataGridViewCellStyle3.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = DataGridViewTriState.[False]
        gridDogovor.DefaultCellStyle = DataGridViewCellStyle3
        gridDogovor.Dock = DockStyle.Fill
        gridDogovor.Legend = Nothing
        gridDogovor.Location = New Point(3, 16)
        gridDogovor.Name = "gridDogovor"
        gridDogovor.ReadOnly = True
        gridDogovor.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle4.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = SystemColors.Control
        DataGridViewCellStyle4.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(204))
        DataGridViewCellStyle4.ForeColor = SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = DataGridViewTriState.[True]
        gridDogovor.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        gridDogovor.RowHeadersVisible = False
        gridDogovor.RowHeadersWidth = 50
        gridDogovor.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = Color.WhiteSmoke
        gridDogovor.RowsDefaultCellStyle = DataGridViewCellStyle5
        gridDogovor.RowTemplate.Height = 19
        gridDogovor.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        gridDogovor.Size = New Size(799, 258)
        gridDogovor.TabIndex = 5
        '
        'grbDogovor
        '
        grbDogovor.Anchor = CType((((AnchorStyles.Top Or AnchorStyles.Bottom) Or AnchorStyles.Left) Or AnchorStyles.Right), AnchorStyles)
        grbDogovor.Controls.Add(gridDogovor)
        grbDogovor.ForeColor = Color.FromArgb(CByte(0), CByte(102), CByte(204))
        grbDogovor.Location = New Point(8, 97)
        grbDogovor.Name = "grbDogovor"
        grbDogovor.Size = New Size(805, 277)
        grbDogovor.TabIndex = 8
        grbDogovor.TabStop = False
        '
        'btnSelect
        '
        btnSelect.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        btnSelect.Location = New Point(657, 391)
        btnSelect.Name = "btnSelect"
        btnSelect.Size = New Size(75, 23)
        btnSelect.TabIndex = 9
        btnSelect.Text = "Выбрать"
        btnSelect.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        btnClose.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        btnClose.Location = New Point(738, 391)
        btnClose.Name = "btnClose"
        btnClose.Size = New Size(75, 23)
        btnClose.TabIndex = 10
        btnClose.Text = "Закрыть"
        btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        GroupBox1.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) Or AnchorStyles.Right), AnchorStyles)
        GroupBox1.Controls.Add(lbVID_KONTR)
        GroupBox1.Controls.Add(cmbVID_KONTR)
        GroupBox1.Controls.Add(chkCurDogovor)
        GroupBox1.Controls.Add(chkLastNPP)
        GroupBox1.ForeColor = Color.FromArgb(CByte(0), CByte(102), CByte(204))
        GroupBox1.Location = New Point(8, 8)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(805, 78)
        GroupBox1.TabIndex = 42
        GroupBox1.TabStop = False
        GroupBox1.Text = "Условия отбора"
        '
        'lbVID_KONTR
        '
        lbVID_KONTR.BackColor = Color.Silver
        lbVID_KONTR.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(204))
        lbVID_KONTR.ForeColor = SystemColors.ControlText
        lbVID_KONTR.Location = New Point(6, 16)
        lbVID_KONTR.Name = "lbVID_KONTR"
        lbVID_KONTR.Size = New Size(216, 21)
        lbVID_KONTR.TabIndex = 45
        lbVID_KONTR.Text = "Код вида кредитного договора"
        lbVID_KONTR.TextAlign = ContentAlignment.MiddleLeft
        '
        'cmbVID_KONTR
        '
        cmbVID_KONTR.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) Or AnchorStyles.Right), AnchorStyles)
        cmbVID_KONTR.DropDownStyle = ComboBoxStyle.DropDownList
        cmbVID_KONTR.FormattingEnabled = True
        cmbVID_KONTR.Location = New Point(228, 16)
        cmbVID_KONTR.Name = "cmbVID_KONTR"
        cmbVID_KONTR.Size = New Size(571, 21)
        cmbVID_KONTR.TabIndex = 44
        '
        'chkCurDogovor
        '
        chkCurDogovor.AutoSize = True
        chkCurDogovor.ForeColor = SystemColors.ControlText
        chkCurDogovor.Location = New Point(277, 50)
        chkCurDogovor.Name = "chkCurDogovor"
        chkCurDogovor.Size = New Size(172, 17)
        chkCurDogovor.TabIndex = 43
        chkCurDogovor.Text = "Текущий контракт / договор"
        chkCurDogovor.UseVisualStyleBackColor = True
        '
        'chkLastNPP
        '
        chkLastNPP.AutoSize = True
        chkLastNPP.ForeColor = SystemColors.ControlText
        chkLastNPP.Location = New Point(9, 50)
        chkLastNPP.Name = "chkLastNPP"
        chkLastNPP.Size = New Size(232, 17)
        chkLastNPP.TabIndex = 42
        chkLastNPP.Text = "Последнее дополнительное соглашение"
        chkLastNPP.UseVisualStyleBackColor = True
        '
        'DOG_ID
        '
        DOG_ID.AllowUserToSee = False
        DOG_ID.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        DOG_ID.ContentSpaceChar = ControlChars.NullChar
        DOG_ID.DataPropertyName = "DOG_ID"
        DataGridViewCellStyle6.Alignment = DataGridViewContentAlignment.MiddleCenter
        DOG_ID.DefaultCellStyle = DataGridViewCellStyle6
        DOG_ID.HeaderText = "DOG_ID"
        DOG_ID.IsPrimaryKey = True
        DOG_ID.Name = "DOG_ID"
        DOG_ID.ReadOnly = True
        DOG_ID.Visible = False
        '
        'DOG_NPP
        '
        DOG_NPP.AllowUserToSee = False
        DOG_NPP.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        DOG_NPP.ContentSpaceChar = ControlChars.NullChar
        DOG_NPP.DataPropertyName = "DOG_NPP"
        DataGridViewCellStyle7.Alignment = DataGridViewContentAlignment.MiddleCenter
        DOG_NPP.DefaultCellStyle = DataGridViewCellStyle7
        DOG_NPP.HeaderText = "DOG_NPP"
        DOG_NPP.IsPrimaryKey = True
        DOG_NPP.Name = "DOG_NPP"
        DOG_NPP.ReadOnly = True
        DOG_NPP.Visible = False
        '
        'VID_KONTR
        '
        VID_KONTR.AllowUserToSee = False
        VID_KONTR.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        VID_KONTR.ContentSpaceChar = ControlChars.NullChar
        VID_KONTR.DataPropertyName = "VID_KONTR"
        DataGridViewCellStyle8.Alignment = DataGridViewContentAlignment.MiddleCenter
        VID_KONTR.DefaultCellStyle = DataGridViewCellStyle8
        VID_KONTR.HeaderText = "VID_KONTR"
        VID_KONTR.Name = "VID_KONTR"
        VID_KONTR.ReadOnly = True
        VID_KONTR.Visible = False
        '
        'NAMEVID
        '
        NAMEVID.ContentAligment = DataGridViewContentAlignment.MiddleLeft
        NAMEVID.ContentSpaceChar = ControlChars.NullChar
        NAMEVID.DataPropertyName = "NAMEVID"
        DataGridViewCellStyle9.Alignment = DataGridViewContentAlignment.MiddleLeft
        NAMEVID.DefaultCellStyle = DataGridViewCellStyle9
        NAMEVID.HeaderText = "Вид"
        NAMEVID.Name = "NAMEVID"
        NAMEVID.ReadOnly = True
        NAMEVID.Width = 170
        '
        'N_KONTR
        '
        N_KONTR.ContentAligment = DataGridViewContentAlignment.MiddleLeft
        N_KONTR.ContentSpaceChar = ControlChars.NullChar
        N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle10.Alignment = DataGridViewContentAlignment.MiddleLeft
        N_KONTR.DefaultCellStyle = DataGridViewCellStyle10
        N_KONTR.HeaderText = "Номер"
        N_KONTR.Name = "N_KONTR"
        N_KONTR.ReadOnly = True
        N_KONTR.Width = 150
        '
        'D_KONTR
        '
        D_KONTR.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        D_KONTR.ContentSpaceChar = ControlChars.NullChar
        D_KONTR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date_ddmmyyyy
        D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle11.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        D_KONTR.DefaultCellStyle = DataGridViewCellStyle11
        D_KONTR.HeaderText = "Дата"
        D_KONTR.Name = "D_KONTR"
        D_KONTR.ReadOnly = True
        D_KONTR.Width = 112
        '
        'N_DOPSOGL
        '
        N_DOPSOGL.ContentAligment = DataGridViewContentAlignment.MiddleLeft
        N_DOPSOGL.ContentSpaceChar = ControlChars.NullChar
        N_DOPSOGL.DataPropertyName = "N_DOPSOGL"
        DataGridViewCellStyle12.Alignment = DataGridViewContentAlignment.MiddleLeft
        N_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle12
        N_DOPSOGL.HeaderText = "Номер дополнительного соглашения"
        N_DOPSOGL.Name = "N_DOPSOGL"
        N_DOPSOGL.ReadOnly = True
        N_DOPSOGL.Width = 130
        '
        'D_DOPSOGL
        '
        D_DOPSOGL.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        D_DOPSOGL.ContentSpaceChar = ControlChars.NullChar
        D_DOPSOGL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date_ddmmyyyy
        D_DOPSOGL.DataPropertyName = "D_DOPSOGL"
        DataGridViewCellStyle13.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "dd.MM.yyyy"
        D_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle13
        D_DOPSOGL.HeaderText = "Дата дополнительного соглашения"
        D_DOPSOGL.Name = "D_DOPSOGL"
        D_DOPSOGL.ReadOnly = True
        D_DOPSOGL.Width = 111
        '
        'KVALK
        '
        KVALK.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        KVALK.ContentSpaceChar = ControlChars.NullChar
        KVALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle14.Alignment = DataGridViewContentAlignment.MiddleCenter
        KVALK.DefaultCellStyle = DataGridViewCellStyle14
        KVALK.HeaderText = "Код валюты"
        KVALK.Name = "KVALK"
        KVALK.ReadOnly = True
        '
        'SUMK
        '
        SUMK.ContentAligment = DataGridViewContentAlignment.MiddleRight
        SUMK.ContentSpaceChar = ControlChars.NullChar
        SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number_WithThousandSeparator
        SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle15.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        SUMK.DefaultCellStyle = DataGridViewCellStyle15
        SUMK.HeaderText = "Сумма"
        SUMK.Name = "SUMK"
        SUMK.ReadOnly = True
        SUMK.Width = 112
        '
        'D_END
        '
        D_END.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        D_END.ContentSpaceChar = ControlChars.NullChar
        D_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date_ddmmyyyy
        D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle16.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "dd.MM.yyyy"
        D_END.DefaultCellStyle = DataGridViewCellStyle16
        D_END.HeaderText = "Дата завершения исполнения обязательств"
        D_END.Name = "D_END"
        D_END.ReadOnly = True
        D_END.Width = 140
        '
        'N_PS
        '
        N_PS.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        N_PS.ContentSpaceChar = ControlChars.NullChar
        N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle17.Alignment = DataGridViewContentAlignment.MiddleCenter
        N_PS.DefaultCellStyle = DataGridViewCellStyle17
        N_PS.HeaderText = "Номер последнего УК"
        N_PS.Name = "N_PS"
        N_PS.ReadOnly = True
        N_PS.Width = 140
        '
        'D_PS
        '
        D_PS.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        D_PS.ContentSpaceChar = ControlChars.NullChar
        D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date_ddmmyyyy
        D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle18.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "dd.MM.yyyy"
        D_PS.DefaultCellStyle = DataGridViewCellStyle18
        D_PS.HeaderText = "Дата постановки на учёт последнего УК"
        D_PS.Name = "D_PS"
        D_PS.ReadOnly = True
        D_PS.Width = 120
        '
        'D_CLOSE
        '
        D_CLOSE.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        D_CLOSE.ContentSpaceChar = ControlChars.NullChar
        D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date_ddmmyyyy
        D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle19.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "dd.MM.yyyy"
        D_CLOSE.DefaultCellStyle = DataGridViewCellStyle19
        D_CLOSE.HeaderText = "Дата снятия с учёта последнего УК"
        D_CLOSE.Name = "D_CLOSE"
        D_CLOSE.ReadOnly = True
        D_CLOSE.Width = 130
        '
        'NAMEP
        '
        NAMEP.ContentAligment = DataGridViewContentAlignment.MiddleLeft
        NAMEP.ContentSpaceChar = ControlChars.NullChar
        NAMEP.DataPropertyName = "NAMEP"
        DataGridViewCellStyle20.Alignment = DataGridViewContentAlignment.MiddleLeft
        NAMEP.DefaultCellStyle = DataGridViewCellStyle20
        NAMEP.HeaderText = "Наименование контрагента"
        NAMEP.Name = "NAMEP"
        NAMEP.ReadOnly = True
        NAMEP.Width = 195
        '
        'KODS
        '
        KODS.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        KODS.ContentSpaceChar = ControlChars.NullChar
        KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle21.Alignment = DataGridViewContentAlignment.MiddleCenter
        KODS.DefaultCellStyle = DataGridViewCellStyle21
        KODS.HeaderText = "Код страны контрагента"
        KODS.Name = "KODS"
        KODS.ReadOnly = True
        KODS.Width = 90
        '
        'R3_G7
        '
        R3_G7.AllowUserToSee = False
        R3_G7.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        R3_G7.ContentSpaceChar = ControlChars.NullChar
        R3_G7.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number_WithThousandSeparator
        R3_G7.DataPropertyName = "R3_G7"
        DataGridViewCellStyle22.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.Format = "N2"
        R3_G7.DefaultCellStyle = DataGridViewCellStyle22
        R3_G7.HeaderText = "R3_G7"
        R3_G7.Name = "R3_G7"
        R3_G7.ReadOnly = True
        R3_G7.Visible = False
        '
        'F2_R3_G8
        '
        F2_R3_G8.AllowUserToSee = False
        F2_R3_G8.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        F2_R3_G8.ContentSpaceChar = ControlChars.NullChar
        F2_R3_G8.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number_WithThousandSeparator
        F2_R3_G8.DataPropertyName = "F2_R3_G8"
        DataGridViewCellStyle23.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.Format = "N2"
        F2_R3_G8.DefaultCellStyle = DataGridViewCellStyle23
        F2_R3_G8.HeaderText = "F2_R3_G8"
        F2_R3_G8.Name = "F2_R3_G8"
        F2_R3_G8.ReadOnly = True
        F2_R3_G8.Visible = False
        '
        'F2_R3_G10___F2_R3_1_G9
        '
        F2_R3_G10___F2_R3_1_G9.AllowUserToSee = False
        F2_R3_G10___F2_R3_1_G9.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        F2_R3_G10___F2_R3_1_G9.ContentSpaceChar = ControlChars.NullChar
        F2_R3_G10___F2_R3_1_G9.DataPropertyName = "F2_R3_G10___F2_R3_1_G9"
        DataGridViewCellStyle24.Alignment = DataGridViewContentAlignment.MiddleCenter
        F2_R3_G10___F2_R3_1_G9.DefaultCellStyle = DataGridViewCellStyle24
        F2_R3_G10___F2_R3_1_G9.HeaderText = "F2_R3_G10___F2_R3_1_G9"
        F2_R3_G10___F2_R3_1_G9.Name = "F2_R3_G10___F2_R3_1_G9"
        F2_R3_G10___F2_R3_1_G9.ReadOnly = True
        F2_R3_G10___F2_R3_1_G9.Visible = False
        '
        'PRIM
        '
        PRIM.ContentAligment = DataGridViewContentAlignment.MiddleLeft
        PRIM.ContentSpaceChar = ControlChars.NullChar
        PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle25.Alignment = DataGridViewContentAlignment.MiddleLeft
        PRIM.DefaultCellStyle = DataGridViewCellStyle25
        PRIM.HeaderText = "Особые отметки (примечания)"
        PRIM.Name = "PRIM"
        PRIM.ReadOnly = True
        PRIM.Resizable = DataGridViewTriState.[True]
        PRIM.Width = 200
        '
        'FrmDogovorSelection
        '
       AutoScaleDimensions = New SizeF(6F, 13F)
       AutoScaleMode = AutoScaleMode.Font
       CancelButton = btnClose
       ClientSize = New Size(825, 426)
       Controls.Add(GroupBox1)
       Controls.Add(btnClose)
       Controls.Add(btnSelect)
       Controls.Add(grbDogovor)
       Icon = My.Resources.Resources.ico_Contract
       Name = "FrmDogovorSelection"
       StartPosition = FormStartPosition.CenterScreen
       Text = "FrmUK_DogovorSelection"
       CType(gridDogovor, System.ComponentModel.ISupportInitialize).EndInit()
       grbDogovor.ResumeLayout(False)
       GroupBox1.ResumeLayout(False)
       GroupBox1.PerformLayout()
       ResumeLayout(False)

   End Sub
   Friend WithEvents gridDogovor As BCCAS.Data.GridView
   Friend WithEvents grbDogovor As System.Windows.Forms.GroupBox
   Friend WithEvents btnSelect As System.Windows.Forms.Button
   Friend WithEvents btnClose As System.Windows.Forms.Button
   Friend WithEvents GroupBox1 As GroupBox
   Friend WithEvents lbVID_KONTR As Label
   Friend WithEvents cmbVID_KONTR As ComboBox
   Friend WithEvents chkCurDogovor As CheckBox
   Friend WithEvents chkLastNPP As CheckBox
   Friend WithEvents DOG_ID As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents DOG_NPP As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents VID_KONTR As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents NAMEVID As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents N_KONTR As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents D_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_DOPSOGL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_DOPSOGL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents D_END As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents D_PS As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents D_CLOSE As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents NAMEP As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents KODS As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents R3_G7 As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents F2_R3_G8 As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents F2_R3_G10___F2_R3_1_G9 As BCCAS.Data.GridViewTextBoxColumn
   Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
End Class

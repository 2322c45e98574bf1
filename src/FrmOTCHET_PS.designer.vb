<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOTCHET_PS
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioBtnPrint = New System.Windows.Forms.RadioButton
        Me.RadioBtnView = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.tbNSET = New System.Windows.Forms.TextBox
        Me.txtNSET = New System.Windows.Forms.Label
        Me.btnFindG = New System.Windows.Forms.Button
        Me.cmbGroups = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.btnMonth_DClose_PO = New System.Windows.Forms.Button
        Me.btnMonth_DClose_C = New System.Windows.Forms.Button
        Me.btnMonth_D_DPRED_PEREOF_PO = New System.Windows.Forms.Button
        Me.btnMonth_D_DPRED_PEREOF_C = New System.Windows.Forms.Button
        Me.btnMonth_DPereof_PO = New System.Windows.Forms.Button
        Me.btnMonth_DPereof_C = New System.Windows.Forms.Button
        Me.btnMonth_DEND_PO = New System.Windows.Forms.Button
        Me.btnMonth_DEND_C = New System.Windows.Forms.Button
        Me.btnMonth_DKONTR_PO = New System.Windows.Forms.Button
        Me.btnMonth_DKONTR_C = New System.Windows.Forms.Button
        Me.btnMonth_D_PRED_PO = New System.Windows.Forms.Button
        Me.btnMonth_D_PRED_C = New System.Windows.Forms.Button
        Me.btnMonth_D_PS_PO = New System.Windows.Forms.Button
        Me.btnMonth_D_PS_C = New System.Windows.Forms.Button
        Me.cmbO_CLOSE = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtD_PRED_PEREOF_PO = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TxtD_DPRED_PEREOF_C = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtD_PRED_PO = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtD_PRED_C = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtD_PS_PO = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtD_PS_C = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtDClose_PO = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtDClose_C = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtDPereof_PO = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtDPereof_C = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.RadiobtnAllPS = New System.Windows.Forms.RadioButton
        Me.RadiobtnClosePS = New System.Windows.Forms.RadioButton
        Me.RadiobtnOpenPS = New System.Windows.Forms.RadioButton
        Me.txtNameV = New System.Windows.Forms.TextBox
        Me.cmbKVALK = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtDEND_PO = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDEND_C = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtDKONTR_PO = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDKONTR_C = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbKodContract = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtN_PS_PO = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtN_PS_C = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.ttRepUK = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RadioBtnPrint)
        Me.GroupBox1.Controls.Add(Me.RadioBtnView)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 458)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(616, 48)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Способы печати"
        '
        'RadioBtnPrint
        '
        Me.RadioBtnPrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioBtnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrint.Location = New System.Drawing.Point(136, 23)
        Me.RadioBtnPrint.Name = "RadioBtnPrint"
        Me.RadioBtnPrint.Size = New System.Drawing.Size(144, 16)
        Me.RadioBtnPrint.TabIndex = 28
        Me.RadioBtnPrint.Text = "Печать на принтер"
        '
        'RadioBtnView
        '
        Me.RadioBtnView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioBtnView.Checked = True
        Me.RadioBtnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnView.Location = New System.Drawing.Point(8, 23)
        Me.RadioBtnView.Name = "RadioBtnView"
        Me.RadioBtnView.Size = New System.Drawing.Size(120, 16)
        Me.RadioBtnView.TabIndex = 27
        Me.RadioBtnView.TabStop = True
        Me.RadioBtnView.Text = "Печать в окно"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.tbNSET)
        Me.GroupBox2.Controls.Add(Me.txtNSET)
        Me.GroupBox2.Controls.Add(Me.btnFindG)
        Me.GroupBox2.Controls.Add(Me.cmbGroups)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DClose_PO)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DClose_C)
        Me.GroupBox2.Controls.Add(Me.btnMonth_D_DPRED_PEREOF_PO)
        Me.GroupBox2.Controls.Add(Me.btnMonth_D_DPRED_PEREOF_C)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DPereof_PO)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DPereof_C)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DEND_PO)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DEND_C)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DKONTR_PO)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DKONTR_C)
        Me.GroupBox2.Controls.Add(Me.btnMonth_D_PRED_PO)
        Me.GroupBox2.Controls.Add(Me.btnMonth_D_PRED_C)
        Me.GroupBox2.Controls.Add(Me.btnMonth_D_PS_PO)
        Me.GroupBox2.Controls.Add(Me.btnMonth_D_PS_C)
        Me.GroupBox2.Controls.Add(Me.cmbO_CLOSE)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.TxtD_PRED_PEREOF_PO)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.TxtD_DPRED_PEREOF_C)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.txtD_PRED_PO)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.txtD_PRED_C)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.txtD_PS_PO)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtD_PS_C)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtDClose_PO)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtDClose_C)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.TxtDPereof_PO)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.TxtDPereof_C)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.btnFindResident)
        Me.GroupBox2.Controls.Add(Me.RadiobtnAllPS)
        Me.GroupBox2.Controls.Add(Me.RadiobtnClosePS)
        Me.GroupBox2.Controls.Add(Me.RadiobtnOpenPS)
        Me.GroupBox2.Controls.Add(Me.txtNameV)
        Me.GroupBox2.Controls.Add(Me.cmbKVALK)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtDEND_PO)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtDEND_C)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtDKONTR_PO)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtDKONTR_C)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.cmbKodContract)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtN_PS_PO)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtN_PS_C)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cmbResidents)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(616, 446)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Условия отбора для списка учтённых контрактов (договоров) и паспортов сделок"
        '
        'tbNSET
        '
        Me.tbNSET.Location = New System.Drawing.Point(224, 360)
        Me.tbNSET.MaxLength = 3
        Me.tbNSET.Name = "tbNSET"
        Me.tbNSET.Size = New System.Drawing.Size(54, 20)
        Me.tbNSET.TabIndex = 23
        Me.tbNSET.Text = "000"
        '
        'txtNSET
        '
        Me.txtNSET.BackColor = System.Drawing.Color.Silver
        Me.txtNSET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNSET.ForeColor = System.Drawing.Color.Black
        Me.txtNSET.Location = New System.Drawing.Point(8, 360)
        Me.txtNSET.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtNSET.Name = "txtNSET"
        Me.txtNSET.Size = New System.Drawing.Size(210, 20)
        Me.txtNSET.TabIndex = 62
        Me.txtNSET.Text = "Сетевой номер Операциониста"
        Me.txtNSET.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(584, 15)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 61
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(224, 15)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(354, 21)
        Me.cmbGroups.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(210, 21)
        Me.Label29.TabIndex = 59
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMonth_DClose_PO
        '
        Me.btnMonth_DClose_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DClose_PO.Location = New System.Drawing.Point(584, 285)
        Me.btnMonth_DClose_PO.Name = "btnMonth_DClose_PO"
        Me.btnMonth_DClose_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DClose_PO.TabIndex = 58
        Me.btnMonth_DClose_PO.TabStop = False
        '
        'btnMonth_DClose_C
        '
        Me.btnMonth_DClose_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DClose_C.Location = New System.Drawing.Point(425, 285)
        Me.btnMonth_DClose_C.Name = "btnMonth_DClose_C"
        Me.btnMonth_DClose_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DClose_C.TabIndex = 57
        Me.btnMonth_DClose_C.TabStop = False
        '
        'btnMonth_D_DPRED_PEREOF_PO
        '
        Me.btnMonth_D_DPRED_PEREOF_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_DPRED_PEREOF_PO.Location = New System.Drawing.Point(584, 250)
        Me.btnMonth_D_DPRED_PEREOF_PO.Name = "btnMonth_D_DPRED_PEREOF_PO"
        Me.btnMonth_D_DPRED_PEREOF_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_DPRED_PEREOF_PO.TabIndex = 56
        Me.btnMonth_D_DPRED_PEREOF_PO.TabStop = False
        '
        'btnMonth_D_DPRED_PEREOF_C
        '
        Me.btnMonth_D_DPRED_PEREOF_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_DPRED_PEREOF_C.Location = New System.Drawing.Point(425, 250)
        Me.btnMonth_D_DPRED_PEREOF_C.Name = "btnMonth_D_DPRED_PEREOF_C"
        Me.btnMonth_D_DPRED_PEREOF_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_DPRED_PEREOF_C.TabIndex = 55
        Me.btnMonth_D_DPRED_PEREOF_C.TabStop = False
        '
        'btnMonth_DPereof_PO
        '
        Me.btnMonth_DPereof_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DPereof_PO.Location = New System.Drawing.Point(584, 225)
        Me.btnMonth_DPereof_PO.Name = "btnMonth_DPereof_PO"
        Me.btnMonth_DPereof_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DPereof_PO.TabIndex = 54
        Me.btnMonth_DPereof_PO.TabStop = False
        '
        'btnMonth_DPereof_C
        '
        Me.btnMonth_DPereof_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DPereof_C.Location = New System.Drawing.Point(425, 225)
        Me.btnMonth_DPereof_C.Name = "btnMonth_DPereof_C"
        Me.btnMonth_DPereof_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DPereof_C.TabIndex = 53
        Me.btnMonth_DPereof_C.TabStop = False
        '
        'btnMonth_DEND_PO
        '
        Me.btnMonth_DEND_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DEND_PO.Location = New System.Drawing.Point(584, 200)
        Me.btnMonth_DEND_PO.Name = "btnMonth_DEND_PO"
        Me.btnMonth_DEND_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DEND_PO.TabIndex = 52
        Me.btnMonth_DEND_PO.TabStop = False
        '
        'btnMonth_DEND_C
        '
        Me.btnMonth_DEND_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DEND_C.Location = New System.Drawing.Point(425, 200)
        Me.btnMonth_DEND_C.Name = "btnMonth_DEND_C"
        Me.btnMonth_DEND_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DEND_C.TabIndex = 51
        Me.btnMonth_DEND_C.TabStop = False
        '
        'btnMonth_DKONTR_PO
        '
        Me.btnMonth_DKONTR_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DKONTR_PO.Location = New System.Drawing.Point(584, 175)
        Me.btnMonth_DKONTR_PO.Name = "btnMonth_DKONTR_PO"
        Me.btnMonth_DKONTR_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DKONTR_PO.TabIndex = 50
        Me.btnMonth_DKONTR_PO.TabStop = False
        '
        'btnMonth_DKONTR_C
        '
        Me.btnMonth_DKONTR_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DKONTR_C.Location = New System.Drawing.Point(425, 175)
        Me.btnMonth_DKONTR_C.Name = "btnMonth_DKONTR_C"
        Me.btnMonth_DKONTR_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DKONTR_C.TabIndex = 49
        Me.btnMonth_DKONTR_C.TabStop = False
        '
        'btnMonth_D_PRED_PO
        '
        Me.btnMonth_D_PRED_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PRED_PO.Location = New System.Drawing.Point(584, 140)
        Me.btnMonth_D_PRED_PO.Name = "btnMonth_D_PRED_PO"
        Me.btnMonth_D_PRED_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_PRED_PO.TabIndex = 48
        Me.btnMonth_D_PRED_PO.TabStop = False
        '
        'btnMonth_D_PRED_C
        '
        Me.btnMonth_D_PRED_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PRED_C.Location = New System.Drawing.Point(425, 140)
        Me.btnMonth_D_PRED_C.Name = "btnMonth_D_PRED_C"
        Me.btnMonth_D_PRED_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_PRED_C.TabIndex = 47
        Me.btnMonth_D_PRED_C.TabStop = False
        '
        'btnMonth_D_PS_PO
        '
        Me.btnMonth_D_PS_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PS_PO.Location = New System.Drawing.Point(584, 115)
        Me.btnMonth_D_PS_PO.Name = "btnMonth_D_PS_PO"
        Me.btnMonth_D_PS_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_PS_PO.TabIndex = 46
        Me.btnMonth_D_PS_PO.TabStop = False
        '
        'btnMonth_D_PS_C
        '
        Me.btnMonth_D_PS_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PS_C.Location = New System.Drawing.Point(425, 115)
        Me.btnMonth_D_PS_C.Name = "btnMonth_D_PS_C"
        Me.btnMonth_D_PS_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_PS_C.TabIndex = 45
        Me.btnMonth_D_PS_C.TabStop = False
        '
        'cmbO_CLOSE
        '
        Me.cmbO_CLOSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbO_CLOSE.Location = New System.Drawing.Point(224, 335)
        Me.cmbO_CLOSE.MaxLength = 50
        Me.cmbO_CLOSE.Name = "cmbO_CLOSE"
        Me.cmbO_CLOSE.Size = New System.Drawing.Size(354, 21)
        Me.cmbO_CLOSE.TabIndex = 22
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Silver
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(8, 335)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(210, 21)
        Me.Label28.TabIndex = 44
        Me.Label28.Text = "Основание снятия с учёта"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtD_PRED_PEREOF_PO
        '
        Me.TxtD_PRED_PEREOF_PO.Location = New System.Drawing.Point(490, 250)
        Me.TxtD_PRED_PEREOF_PO.MaxLength = 10
        Me.TxtD_PRED_PEREOF_PO.Name = "TxtD_PRED_PEREOF_PO"
        Me.TxtD_PRED_PEREOF_PO.Size = New System.Drawing.Size(88, 20)
        Me.TxtD_PRED_PEREOF_PO.TabIndex = 17
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(468, 250)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(24, 20)
        Me.Label27.TabIndex = 43
        Me.Label27.Text = "по"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtD_DPRED_PEREOF_C
        '
        Me.TxtD_DPRED_PEREOF_C.Location = New System.Drawing.Point(331, 250)
        Me.TxtD_DPRED_PEREOF_C.MaxLength = 10
        Me.TxtD_DPRED_PEREOF_C.Name = "TxtD_DPRED_PEREOF_C"
        Me.TxtD_DPRED_PEREOF_C.Size = New System.Drawing.Size(88, 20)
        Me.TxtD_DPRED_PEREOF_C.TabIndex = 16
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(317, 250)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(16, 16)
        Me.Label26.TabIndex = 41
        Me.Label26.Text = "с"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 250)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(304, 32)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "Дата последнего представления документов в банк  для внесения изменений"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD_PRED_PO
        '
        Me.txtD_PRED_PO.Location = New System.Drawing.Point(490, 140)
        Me.txtD_PRED_PO.MaxLength = 10
        Me.txtD_PRED_PO.Name = "txtD_PRED_PO"
        Me.txtD_PRED_PO.Size = New System.Drawing.Size(88, 20)
        Me.txtD_PRED_PO.TabIndex = 9
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(468, 140)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 20)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "по"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD_PRED_C
        '
        Me.txtD_PRED_C.Location = New System.Drawing.Point(331, 140)
        Me.txtD_PRED_C.MaxLength = 10
        Me.txtD_PRED_C.Name = "txtD_PRED_C"
        Me.txtD_PRED_C.Size = New System.Drawing.Size(88, 20)
        Me.txtD_PRED_C.TabIndex = 8
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(317, 140)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(16, 17)
        Me.Label23.TabIndex = 36
        Me.Label23.Text = "с"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 140)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(304, 32)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "Дата представления документов для постановки на учёт (принятия на обслуживание)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD_PS_PO
        '
        Me.txtD_PS_PO.Location = New System.Drawing.Point(490, 115)
        Me.txtD_PS_PO.MaxLength = 10
        Me.txtD_PS_PO.Name = "txtD_PS_PO"
        Me.txtD_PS_PO.Size = New System.Drawing.Size(88, 20)
        Me.txtD_PS_PO.TabIndex = 7
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(468, 115)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(24, 20)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "по"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD_PS_C
        '
        Me.txtD_PS_C.Location = New System.Drawing.Point(331, 115)
        Me.txtD_PS_C.MaxLength = 10
        Me.txtD_PS_C.Name = "txtD_PS_C"
        Me.txtD_PS_C.Size = New System.Drawing.Size(88, 20)
        Me.txtD_PS_C.TabIndex = 6
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(317, 115)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 17)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "с"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 115)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(304, 20)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "Дата постановки на учёт"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDClose_PO
        '
        Me.txtDClose_PO.Location = New System.Drawing.Point(490, 285)
        Me.txtDClose_PO.MaxLength = 10
        Me.txtDClose_PO.Name = "txtDClose_PO"
        Me.txtDClose_PO.Size = New System.Drawing.Size(88, 20)
        Me.txtDClose_PO.TabIndex = 19
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(468, 285)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 20)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "по"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDClose_C
        '
        Me.txtDClose_C.Location = New System.Drawing.Point(331, 285)
        Me.txtDClose_C.MaxLength = 10
        Me.txtDClose_C.Name = "txtDClose_C"
        Me.txtDClose_C.Size = New System.Drawing.Size(88, 20)
        Me.txtDClose_C.TabIndex = 18
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(317, 285)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 16)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "с"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 285)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(304, 20)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Дата снятия с учёта"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDPereof_PO
        '
        Me.TxtDPereof_PO.Location = New System.Drawing.Point(490, 225)
        Me.TxtDPereof_PO.MaxLength = 10
        Me.TxtDPereof_PO.Name = "TxtDPereof_PO"
        Me.TxtDPereof_PO.Size = New System.Drawing.Size(88, 20)
        Me.TxtDPereof_PO.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(468, 225)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 20)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "по"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDPereof_C
        '
        Me.TxtDPereof_C.Location = New System.Drawing.Point(331, 225)
        Me.TxtDPereof_C.MaxLength = 10
        Me.TxtDPereof_C.Name = "TxtDPereof_C"
        Me.TxtDPereof_C.Size = New System.Drawing.Size(88, 20)
        Me.TxtDPereof_C.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(317, 225)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 16)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "с"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 225)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(304, 20)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Дата последнего внесения изменений "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(584, 40)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 2
        '
        'RadiobtnAllPS
        '
        Me.RadiobtnAllPS.Checked = True
        Me.RadiobtnAllPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnAllPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnAllPS.Location = New System.Drawing.Point(224, 412)
        Me.RadiobtnAllPS.Name = "RadiobtnAllPS"
        Me.RadiobtnAllPS.Size = New System.Drawing.Size(67, 31)
        Me.RadiobtnAllPS.TabIndex = 24
        Me.RadiobtnAllPS.TabStop = True
        Me.RadiobtnAllPS.Text = "Все" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'RadiobtnClosePS
        '
        Me.RadiobtnClosePS.AutoSize = True
        Me.RadiobtnClosePS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnClosePS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnClosePS.Location = New System.Drawing.Point(508, 419)
        Me.RadiobtnClosePS.Name = "RadiobtnClosePS"
        Me.RadiobtnClosePS.Size = New System.Drawing.Size(102, 17)
        Me.RadiobtnClosePS.TabIndex = 26
        Me.RadiobtnClosePS.Text = "Снятые с учёта"
        '
        'RadiobtnOpenPS
        '
        Me.RadiobtnOpenPS.AutoSize = True
        Me.RadiobtnOpenPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnOpenPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnOpenPS.Location = New System.Drawing.Point(322, 419)
        Me.RadiobtnOpenPS.Name = "RadiobtnOpenPS"
        Me.RadiobtnOpenPS.Size = New System.Drawing.Size(127, 17)
        Me.RadiobtnOpenPS.TabIndex = 25
        Me.RadiobtnOpenPS.Text = "Состоящие на учёте"
        '
        'txtNameV
        '
        Me.txtNameV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNameV.Location = New System.Drawing.Point(320, 310)
        Me.txtNameV.Name = "txtNameV"
        Me.txtNameV.ReadOnly = True
        Me.txtNameV.Size = New System.Drawing.Size(258, 20)
        Me.txtNameV.TabIndex = 21
        Me.txtNameV.TabStop = False
        '
        'cmbKVALK
        '
        Me.cmbKVALK.Location = New System.Drawing.Point(224, 310)
        Me.cmbKVALK.MaxLength = 3
        Me.cmbKVALK.Name = "cmbKVALK"
        Me.cmbKVALK.Size = New System.Drawing.Size(88, 21)
        Me.cmbKVALK.TabIndex = 20
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 310)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(210, 21)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Код валюты контракта"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDEND_PO
        '
        Me.txtDEND_PO.Location = New System.Drawing.Point(490, 200)
        Me.txtDEND_PO.MaxLength = 10
        Me.txtDEND_PO.Name = "txtDEND_PO"
        Me.txtDEND_PO.Size = New System.Drawing.Size(88, 20)
        Me.txtDEND_PO.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(468, 200)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 20)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "по"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDEND_C
        '
        Me.txtDEND_C.Location = New System.Drawing.Point(331, 200)
        Me.txtDEND_C.MaxLength = 10
        Me.txtDEND_C.Name = "txtDEND_C"
        Me.txtDEND_C.Size = New System.Drawing.Size(88, 20)
        Me.txtDEND_C.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(317, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 16)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "с"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 200)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(304, 20)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Дата завершения исполнения обязательств по контракту"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDKONTR_PO
        '
        Me.txtDKONTR_PO.Location = New System.Drawing.Point(490, 175)
        Me.txtDKONTR_PO.MaxLength = 10
        Me.txtDKONTR_PO.Name = "txtDKONTR_PO"
        Me.txtDKONTR_PO.Size = New System.Drawing.Size(88, 20)
        Me.txtDKONTR_PO.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(468, 175)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "по"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(317, 175)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "с"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDKONTR_C
        '
        Me.txtDKONTR_C.Location = New System.Drawing.Point(331, 175)
        Me.txtDKONTR_C.MaxLength = 10
        Me.txtDKONTR_C.Name = "txtDKONTR_C"
        Me.txtDKONTR_C.Size = New System.Drawing.Size(88, 20)
        Me.txtDKONTR_C.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 175)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(304, 20)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Дата контракта"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKodContract
        '
        Me.cmbKodContract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKodContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKodContract.Location = New System.Drawing.Point(224, 65)
        Me.cmbKodContract.Name = "cmbKodContract"
        Me.cmbKodContract.Size = New System.Drawing.Size(354, 21)
        Me.cmbKodContract.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(210, 21)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Вид контракта"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtN_PS_PO
        '
        Me.txtN_PS_PO.Location = New System.Drawing.Point(490, 90)
        Me.txtN_PS_PO.MaxLength = 8
        Me.txtN_PS_PO.Name = "txtN_PS_PO"
        Me.txtN_PS_PO.Size = New System.Drawing.Size(88, 20)
        Me.txtN_PS_PO.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(468, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 20)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "по"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtN_PS_C
        '
        Me.txtN_PS_C.Location = New System.Drawing.Point(331, 90)
        Me.txtN_PS_C.MaxLength = 8
        Me.txtN_PS_C.Name = "txtN_PS_C"
        Me.txtN_PS_C.Size = New System.Drawing.Size(88, 20)
        Me.txtN_PS_C.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(317, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 17)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "с"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(303, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Номер УК (1-8 разряд)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(224, 40)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(354, 21)
        Me.cmbResidents.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(210, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Клиент Банка"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(8, 514)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(93, 23)
        Me.btnPrint.TabIndex = 29
        Me.btnPrint.Text = "Выполнить"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.Location = New System.Drawing.Point(120, 514)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 23)
        Me.btnClear.TabIndex = 30
        Me.btnClear.Text = "Очистить"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(532, 514)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 31
        Me.btnExit.Text = "Закрыть"
        '
        'FrmOTCHET_PS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(630, 540)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = My.Resources.Resources.ico_UK
        Me.KeyPreview = True
        Me.Name = "FrmOTCHET_PS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Список учтённых контрактов (договоров) и паспортов сделок"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents RadioBtnView As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnPrint As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDKONTR_C As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDKONTR_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDEND_C As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDEND_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNameV As System.Windows.Forms.TextBox
    Friend WithEvents cmbKodContract As System.Windows.Forms.ComboBox
    Friend WithEvents txtN_PS_PO As System.Windows.Forms.TextBox
    Friend WithEvents txtN_PS_C As System.Windows.Forms.TextBox
    Friend WithEvents cmbKVALK As System.Windows.Forms.ComboBox
    Friend WithEvents RadiobtnAllPS As System.Windows.Forms.RadioButton
    Friend WithEvents RadiobtnClosePS As System.Windows.Forms.RadioButton
    Friend WithEvents RadiobtnOpenPS As System.Windows.Forms.RadioButton
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtDPereof_C As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtDPereof_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtDClose_C As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDClose_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtD_PS_C As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtD_PS_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtD_PRED_C As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtD_PRED_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtD_DPRED_PEREOF_C As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtD_PRED_PEREOF_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmbO_CLOSE As System.Windows.Forms.ComboBox
    Friend WithEvents btnMonth_D_PS_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_PS_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_PRED_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_PRED_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DKONTR_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DKONTR_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DEND_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DEND_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DPereof_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DPereof_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_DPRED_PEREOF_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_DPRED_PEREOF_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DClose_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DClose_PO As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents ttRepUK As System.Windows.Forms.ToolTip
    Friend WithEvents txtNSET As System.Windows.Forms.Label
    Friend WithEvents tbNSET As System.Windows.Forms.TextBox
End Class

' Sets up a filter dialog with a status choice, paired "from/to" date boxes, a client list, a
' contract-kind list and a currency code, and fills its drop-downs on load. They are filled in a
' fixed order: clients, then contract kinds, then currencies. If the client or contract-kind
' loader returns nonzero, that list is emptied and loading stops, so the later lists and the
' default date stay unset.
Imports System.Windows.Forms
Imports System.Drawing
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports System.Data.SqlClient
Imports ELSANOR.Common
Imports SOLTENOR920

Partial Public Class FrmOTCHET_PS_EXCEL
    Inherits System.Windows.Forms.Form

#Region " Код, автоматически создаваемый конструктором форм Windows "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ChkAllBanks = New System.Windows.Forms.CheckBox
        Me.lbD_CALC_BEG = New System.Windows.Forms.Label
        Me.txtD_CALC_END = New System.Windows.Forms.TextBox
        Me.lbD_CALC_END = New System.Windows.Forms.Label
        Me.txtD_CALC = New System.Windows.Forms.TextBox
        Me.lbD_CALC = New System.Windows.Forms.Label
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
        Me.TxtDPereof_PO = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtDPereof_C = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnFindResident = New System.Windows.Forms.Button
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
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnOpenInExcel = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.rbPS_Open = New System.Windows.Forms.RadioButton
        Me.rbPS_Work = New System.Windows.Forms.RadioButton
        Me.rbPS_To_Close = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ChkAllBanks)
        Me.GroupBox2.Controls.Add(Me.lbD_CALC_BEG)
        Me.GroupBox2.Controls.Add(Me.txtD_CALC_END)
        Me.GroupBox2.Controls.Add(Me.lbD_CALC_END)
        Me.GroupBox2.Controls.Add(Me.txtD_CALC)
        Me.GroupBox2.Controls.Add(Me.lbD_CALC)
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
        Me.GroupBox2.Controls.Add(Me.TxtDPereof_PO)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.TxtDPereof_C)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.btnFindResident)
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
        Me.GroupBox2.Controls.Add(Me.cmbResidents)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 80)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(616, 368)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Условия отбора для списка ПC"
        '
        'ChkAllBanks
        '
        Me.ChkAllBanks.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkAllBanks.Location = New System.Drawing.Point(8, 322)
        Me.ChkAllBanks.Name = "ChkAllBanks"
        Me.ChkAllBanks.Size = New System.Drawing.Size(528, 24)
        Me.ChkAllBanks.TabIndex = 48
        Me.ChkAllBanks.Text = "сводный отчёт по всем подразделениям"
        '
        'lbD_CALC_BEG
        '
        Me.lbD_CALC_BEG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbD_CALC_BEG.Location = New System.Drawing.Point(206, 26)
        Me.lbD_CALC_BEG.Name = "lbD_CALC_BEG"
        Me.lbD_CALC_BEG.Size = New System.Drawing.Size(16, 17)
        Me.lbD_CALC_BEG.TabIndex = 6
        Me.lbD_CALC_BEG.Text = "с"
        Me.lbD_CALC_BEG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD_CALC_END
        '
        Me.txtD_CALC_END.Location = New System.Drawing.Point(352, 24)
        Me.txtD_CALC_END.MaxLength = 10
        Me.txtD_CALC_END.Name = "txtD_CALC_END"
        Me.txtD_CALC_END.Size = New System.Drawing.Size(88, 20)
        Me.txtD_CALC_END.TabIndex = 9
        '
        'lbD_CALC_END
        '
        Me.lbD_CALC_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbD_CALC_END.Location = New System.Drawing.Point(331, 24)
        Me.lbD_CALC_END.Name = "lbD_CALC_END"
        Me.lbD_CALC_END.Size = New System.Drawing.Size(24, 20)
        Me.lbD_CALC_END.TabIndex = 8
        Me.lbD_CALC_END.Text = "по"
        Me.lbD_CALC_END.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD_CALC
        '
        Me.txtD_CALC.Location = New System.Drawing.Point(224, 24)
        Me.txtD_CALC.MaxLength = 10
        Me.txtD_CALC.Name = "txtD_CALC"
        Me.txtD_CALC.Size = New System.Drawing.Size(88, 20)
        Me.txtD_CALC.TabIndex = 7
        '
        'lbD_CALC
        '
        Me.lbD_CALC.BackColor = System.Drawing.Color.Silver
        Me.lbD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbD_CALC.Location = New System.Drawing.Point(8, 24)
        Me.lbD_CALC.Name = "lbD_CALC"
        Me.lbD_CALC.Size = New System.Drawing.Size(192, 20)
        Me.lbD_CALC.TabIndex = 5
        Me.lbD_CALC.Text = "По состоянию на"
        Me.lbD_CALC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtD_PRED_PEREOF_PO
        '
        Me.TxtD_PRED_PEREOF_PO.Location = New System.Drawing.Point(521, 232)
        Me.TxtD_PRED_PEREOF_PO.MaxLength = 10
        Me.TxtD_PRED_PEREOF_PO.Name = "TxtD_PRED_PEREOF_PO"
        Me.TxtD_PRED_PEREOF_PO.Size = New System.Drawing.Size(88, 20)
        Me.TxtD_PRED_PEREOF_PO.TabIndex = 44
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(497, 235)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(24, 20)
        Me.Label27.TabIndex = 43
        Me.Label27.Text = "по"
        '
        'TxtD_DPRED_PEREOF_C
        '
        Me.TxtD_DPRED_PEREOF_C.Location = New System.Drawing.Point(391, 232)
        Me.TxtD_DPRED_PEREOF_C.MaxLength = 10
        Me.TxtD_DPRED_PEREOF_C.Name = "TxtD_DPRED_PEREOF_C"
        Me.TxtD_DPRED_PEREOF_C.Size = New System.Drawing.Size(88, 20)
        Me.TxtD_DPRED_PEREOF_C.TabIndex = 42
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(375, 235)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(16, 16)
        Me.Label26.TabIndex = 41
        Me.Label26.Text = "с"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 232)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(361, 42)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "Дата последнего представления документов в банк  для внесения изменений"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD_PRED_PO
        '
        Me.txtD_PRED_PO.Location = New System.Drawing.Point(521, 120)
        Me.txtD_PRED_PO.MaxLength = 10
        Me.txtD_PRED_PO.Name = "txtD_PRED_PO"
        Me.txtD_PRED_PO.Size = New System.Drawing.Size(88, 20)
        Me.txtD_PRED_PO.TabIndex = 24
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(497, 123)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 20)
        Me.Label24.TabIndex = 23
        Me.Label24.Text = "по"
        '
        'txtD_PRED_C
        '
        Me.txtD_PRED_C.Location = New System.Drawing.Point(391, 120)
        Me.txtD_PRED_C.MaxLength = 10
        Me.txtD_PRED_C.Name = "txtD_PRED_C"
        Me.txtD_PRED_C.Size = New System.Drawing.Size(88, 20)
        Me.txtD_PRED_C.TabIndex = 22
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(375, 123)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(16, 17)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "с"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 120)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(361, 32)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Дата представления документов для постановки на учёт (принятия на обслуживание)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD_PS_PO
        '
        Me.txtD_PS_PO.Location = New System.Drawing.Point(521, 96)
        Me.txtD_PS_PO.MaxLength = 10
        Me.txtD_PS_PO.Name = "txtD_PS_PO"
        Me.txtD_PS_PO.Size = New System.Drawing.Size(88, 20)
        Me.txtD_PS_PO.TabIndex = 19
        '
        'Label21
        '
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(497, 100)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(24, 20)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "по"
        '
        'txtD_PS_C
        '
        Me.txtD_PS_C.Location = New System.Drawing.Point(391, 96)
        Me.txtD_PS_C.MaxLength = 10
        Me.txtD_PS_C.Name = "txtD_PS_C"
        Me.txtD_PS_C.Size = New System.Drawing.Size(88, 20)
        Me.txtD_PS_C.TabIndex = 17
        '
        'Label20
        '
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(375, 99)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 17)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "с"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 96)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(361, 20)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = "Дата постановки на учёт (принятия на обслуживание)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDPereof_PO
        '
        Me.TxtDPereof_PO.Location = New System.Drawing.Point(521, 207)
        Me.TxtDPereof_PO.MaxLength = 10
        Me.TxtDPereof_PO.Name = "TxtDPereof_PO"
        Me.TxtDPereof_PO.Size = New System.Drawing.Size(88, 20)
        Me.TxtDPereof_PO.TabIndex = 39
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(497, 210)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 20)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "по"
        '
        'TxtDPereof_C
        '
        Me.TxtDPereof_C.Location = New System.Drawing.Point(391, 207)
        Me.TxtDPereof_C.MaxLength = 10
        Me.TxtDPereof_C.Name = "TxtDPereof_C"
        Me.TxtDPereof_C.Size = New System.Drawing.Size(88, 20)
        Me.TxtDPereof_C.TabIndex = 37
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(375, 210)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 16)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "с"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 207)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(361, 20)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Дата последнего внесения изменений "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(584, 47)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 12
        '
        'txtNameV
        '
        Me.txtNameV.Location = New System.Drawing.Point(320, 279)
        Me.txtNameV.Name = "txtNameV"
        Me.txtNameV.ReadOnly = True
        Me.txtNameV.Size = New System.Drawing.Size(289, 20)
        Me.txtNameV.TabIndex = 47
        Me.txtNameV.TabStop = False
        '
        'cmbKVALK
        '
        Me.cmbKVALK.Location = New System.Drawing.Point(209, 279)
        Me.cmbKVALK.MaxLength = 3
        Me.cmbKVALK.Name = "cmbKVALK"
        Me.cmbKVALK.Size = New System.Drawing.Size(103, 21)
        Me.cmbKVALK.TabIndex = 46
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 279)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(192, 21)
        Me.Label14.TabIndex = 45
        Me.Label14.Text = "Код валюты контракта"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDEND_PO
        '
        Me.txtDEND_PO.Location = New System.Drawing.Point(521, 181)
        Me.txtDEND_PO.MaxLength = 10
        Me.txtDEND_PO.Name = "txtDEND_PO"
        Me.txtDEND_PO.Size = New System.Drawing.Size(88, 20)
        Me.txtDEND_PO.TabIndex = 34
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(497, 184)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 20)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "по"
        '
        'txtDEND_C
        '
        Me.txtDEND_C.Location = New System.Drawing.Point(391, 181)
        Me.txtDEND_C.MaxLength = 10
        Me.txtDEND_C.Name = "txtDEND_C"
        Me.txtDEND_C.Size = New System.Drawing.Size(88, 20)
        Me.txtDEND_C.TabIndex = 32
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(375, 184)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 16)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "с"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 181)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(361, 20)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "Дата завершения исполнения обязательств по контракту"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDKONTR_PO
        '
        Me.txtDKONTR_PO.Location = New System.Drawing.Point(521, 156)
        Me.txtDKONTR_PO.MaxLength = 10
        Me.txtDKONTR_PO.Name = "txtDKONTR_PO"
        Me.txtDKONTR_PO.Size = New System.Drawing.Size(88, 20)
        Me.txtDKONTR_PO.TabIndex = 29
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(497, 159)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "по"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(375, 159)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 16)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "с"
        '
        'txtDKONTR_C
        '
        Me.txtDKONTR_C.Location = New System.Drawing.Point(391, 156)
        Me.txtDKONTR_C.MaxLength = 10
        Me.txtDKONTR_C.Name = "txtDKONTR_C"
        Me.txtDKONTR_C.Size = New System.Drawing.Size(88, 20)
        Me.txtDKONTR_C.TabIndex = 27
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 156)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(361, 20)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Дата контракта"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKodContract
        '
        Me.cmbKodContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKodContract.Location = New System.Drawing.Point(209, 72)
        Me.cmbKodContract.Name = "cmbKodContract"
        Me.cmbKodContract.Size = New System.Drawing.Size(400, 21)
        Me.cmbKodContract.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(192, 21)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Вид контракта"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(209, 48)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(369, 21)
        Me.cmbResidents.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 21)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Клиент Банка"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(531, 468)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 51
        Me.btnExit.Text = "Закрыть"
        '
        'btnOpenInExcel
        '
        Me.btnOpenInExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpenInExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnOpenInExcel.Image = My.Resources.Resources.img_FileXLS_16x16
        Me.btnOpenInExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpenInExcel.Location = New System.Drawing.Point(8, 468)
        Me.btnOpenInExcel.Name = "btnOpenInExcel"
        Me.btnOpenInExcel.Size = New System.Drawing.Size(98, 23)
        Me.btnOpenInExcel.TabIndex = 49
        Me.btnOpenInExcel.Text = "    Показать"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.Location = New System.Drawing.Point(112, 468)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 23)
        Me.btnClear.TabIndex = 50
        Me.btnClear.Text = "Очистить"
        '
        'rbPS_Open
        '
        Me.rbPS_Open.Checked = True
        Me.rbPS_Open.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbPS_Open.ForeColor = System.Drawing.Color.Black
        Me.rbPS_Open.Location = New System.Drawing.Point(16, 16)
        Me.rbPS_Open.Name = "rbPS_Open"
        Me.rbPS_Open.Size = New System.Drawing.Size(133, 24)
        Me.rbPS_Open.TabIndex = 1
        Me.rbPS_Open.TabStop = True
        Me.rbPS_Open.Text = "состоящих на учёте"
        '
        'rbPS_Work
        '
        Me.rbPS_Work.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbPS_Work.ForeColor = System.Drawing.Color.Black
        Me.rbPS_Work.Location = New System.Drawing.Point(179, 16)
        Me.rbPS_Work.Name = "rbPS_Work"
        Me.rbPS_Work.Size = New System.Drawing.Size(104, 24)
        Me.rbPS_Work.TabIndex = 2
        Me.rbPS_Work.Text = "работающих"
        '
        'rbPS_To_Close
        '
        Me.rbPS_To_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbPS_To_Close.ForeColor = System.Drawing.Color.Black
        Me.rbPS_To_Close.Location = New System.Drawing.Point(291, 16)
        Me.rbPS_To_Close.Name = "rbPS_To_Close"
        Me.rbPS_To_Close.Size = New System.Drawing.Size(227, 24)
        Me.rbPS_To_Close.TabIndex = 3
        Me.rbPS_To_Close.Text = "подлежащих снятию с учёта"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbPS_Open)
        Me.GroupBox1.Controls.Add(Me.rbPS_Work)
        Me.GroupBox1.Controls.Add(Me.rbPS_To_Close)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(616, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Список УК"
        '
        'FrmOTCHET_PS_EXCEL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 496)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnOpenInExcel)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmOTCHET_PS_EXCEL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Список УК (дополнительная форма)"
        Me.Icon = My.Resources.Resources.ico_UK
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

    Private Sub FrmOTCHET_PS_OPEN_Load(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles MyBase.Load
        cmbResidents.Items.Clear()
        ' The "all" entry is added before the loader runs, so it sits at index 0, which is
        ' selected below.
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        If Read_Residents((cmbResidents), DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            Exit Sub
        End If
        cmbResidents.SelectedIndex = 0
        cmbKodContract.Items.Clear()
        cmbKodContract.Items.Add("< все >")
        If Vid_KontrRead(cmbKodContract, 0) <> 0 Then
            cmbKodContract.Items.Clear()
            Exit Sub
        End If
        cmbKodContract.SelectedIndex = 0
        cmbKVALK.Items.Clear()
        If VALWRead(cmbKVALK) = 0 Then
            ' Index -1 leaves no currency chosen by default.
            cmbKVALK.SelectedIndex = -1
            ' The "dd.MM.yyyy" format gives exactly 10 characters, which fits the box's MaxLength
            ' of 10.
            txtD_CALC.Text = Format(gBaseDate, "dd.MM.yyyy")
            FormatInputDate(txtD_CALC, True)
            txtD_CALC.Focus()
            SetVisibleD_CALC(False)
            SetLabelsBold(Me)
        End If

    End Sub

End Class

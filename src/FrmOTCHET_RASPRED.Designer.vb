Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOTCHET_RASPRED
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

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnPrintPrinter As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnPrintWindow As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkExport As System.Windows.Forms.CheckBox
    Friend WithEvents ChkImport As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkExportUsl As System.Windows.Forms.CheckBox
    Friend WithEvents ChkImportUsl As System.Windows.Forms.CheckBox
    Friend WithEvents RadioBtnImportTov_VidOplata_PD As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnImportTov_VidPD_Oplata As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnImportUsl_VidPD_Oplata As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnImportUsl_VidOplata_PD As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnExportTov_VidOplata_PD As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnExportTov_VidPD_Oplata As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnExportUsl_VidOplata_PD As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnExportUsl_VidPD_Oplata As System.Windows.Forms.RadioButton
    Friend WithEvents GbPS As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents GbResidents As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents RadioBtnRaspred_All As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnRaspred_NotRasp As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnRaspred_Full As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnRaspred_Part As System.Windows.Forms.RadioButton
    Friend WithEvents GbDogovor As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindDogovor As System.Windows.Forms.Button
    Friend WithEvents cmbDogovor As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOTCHET_RASPRED))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioBtnPrintPrinter = New System.Windows.Forms.RadioButton
        Me.RadioBtnPrintWindow = New System.Windows.Forms.RadioButton
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.RadioBtnExportUsl_VidOplata_PD = New System.Windows.Forms.RadioButton
        Me.RadioBtnExportUsl_VidPD_Oplata = New System.Windows.Forms.RadioButton
        Me.ChkExportUsl = New System.Windows.Forms.CheckBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.RadioBtnExportTov_VidOplata_PD = New System.Windows.Forms.RadioButton
        Me.RadioBtnExportTov_VidPD_Oplata = New System.Windows.Forms.RadioButton
        Me.ChkExport = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.RadioBtnImportUsl_VidPD_Oplata = New System.Windows.Forms.RadioButton
        Me.RadioBtnImportUsl_VidOplata_PD = New System.Windows.Forms.RadioButton
        Me.ChkImportUsl = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.ChkImport = New System.Windows.Forms.CheckBox
        Me.RadioBtnImportTov_VidPD_Oplata = New System.Windows.Forms.RadioButton
        Me.RadioBtnImportTov_VidOplata_PD = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.RadioBtnRaspred_All = New System.Windows.Forms.RadioButton
        Me.RadioBtnRaspred_NotRasp = New System.Windows.Forms.RadioButton
        Me.RadioBtnRaspred_Full = New System.Windows.Forms.RadioButton
        Me.RadioBtnRaspred_Part = New System.Windows.Forms.RadioButton
        Me.GbPS = New System.Windows.Forms.GroupBox
        Me.btnFindPS = New System.Windows.Forms.Button
        Me.cmbPS = New System.Windows.Forms.ComboBox
        Me.GbResidents = New System.Windows.Forms.GroupBox
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.GbDogovor = New System.Windows.Forms.GroupBox
        Me.btnFindDogovor = New System.Windows.Forms.Button
        Me.cmbDogovor = New System.Windows.Forms.ComboBox
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GbPS.SuspendLayout()
        Me.GbResidents.SuspendLayout()
        Me.GbDogovor.SuspendLayout()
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
        Me.GroupBox3.Location = New System.Drawing.Point(8, 369)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(568, 38)
        Me.GroupBox3.TabIndex = 31
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Способы печати"
        '
        'RadioBtnPrintPrinter
        '
        Me.RadioBtnPrintPrinter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnPrintPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrintPrinter.Location = New System.Drawing.Point(240, 16)
        Me.RadioBtnPrintPrinter.Name = "RadioBtnPrintPrinter"
        Me.RadioBtnPrintPrinter.Size = New System.Drawing.Size(140, 17)
        Me.RadioBtnPrintPrinter.TabIndex = 33
        Me.RadioBtnPrintPrinter.Text = "Печать на принтер"
        '
        'RadioBtnPrintWindow
        '
        Me.RadioBtnPrintWindow.Checked = True
        Me.RadioBtnPrintWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnPrintWindow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrintWindow.Location = New System.Drawing.Point(16, 16)
        Me.RadioBtnPrintWindow.Name = "RadioBtnPrintWindow"
        Me.RadioBtnPrintWindow.Size = New System.Drawing.Size(120, 17)
        Me.RadioBtnPrintWindow.TabIndex = 32
        Me.RadioBtnPrintWindow.TabStop = True
        Me.RadioBtnPrintWindow.Text = "Печать в окно"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(7, 418)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(93, 23)
        Me.btnPrint.TabIndex = 34
        Me.btnPrint.Text = "Выполнить"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(484, 418)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 35
        Me.btnClose.Text = "Закрыть"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox9)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 158)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(568, 136)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Контроль"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.RadioBtnExportUsl_VidOplata_PD)
        Me.GroupBox9.Controls.Add(Me.RadioBtnExportUsl_VidPD_Oplata)
        Me.GroupBox9.Controls.Add(Me.ChkExportUsl)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(190, 74)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(160, 56)
        Me.GroupBox9.TabIndex = 22
        Me.GroupBox9.TabStop = False
        '
        'RadioBtnExportUsl_VidOplata_PD
        '
        Me.RadioBtnExportUsl_VidOplata_PD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnExportUsl_VidOplata_PD.Location = New System.Drawing.Point(128, 32)
        Me.RadioBtnExportUsl_VidOplata_PD.Name = "RadioBtnExportUsl_VidOplata_PD"
        Me.RadioBtnExportUsl_VidOplata_PD.Size = New System.Drawing.Size(16, 17)
        Me.RadioBtnExportUsl_VidOplata_PD.TabIndex = 25
        '
        'RadioBtnExportUsl_VidPD_Oplata
        '
        Me.RadioBtnExportUsl_VidPD_Oplata.Checked = True
        Me.RadioBtnExportUsl_VidPD_Oplata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnExportUsl_VidPD_Oplata.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnExportUsl_VidPD_Oplata.Location = New System.Drawing.Point(16, 32)
        Me.RadioBtnExportUsl_VidPD_Oplata.Name = "RadioBtnExportUsl_VidPD_Oplata"
        Me.RadioBtnExportUsl_VidPD_Oplata.Size = New System.Drawing.Size(112, 17)
        Me.RadioBtnExportUsl_VidPD_Oplata.TabIndex = 24
        Me.RadioBtnExportUsl_VidPD_Oplata.TabStop = True
        Me.RadioBtnExportUsl_VidPD_Oplata.Text = "ПД => Платежи "
        '
        'ChkExportUsl
        '
        Me.ChkExportUsl.Checked = True
        Me.ChkExportUsl.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkExportUsl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkExportUsl.Location = New System.Drawing.Point(8, 8)
        Me.ChkExportUsl.Name = "ChkExportUsl"
        Me.ChkExportUsl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkExportUsl.Size = New System.Drawing.Size(112, 20)
        Me.ChkExportUsl.TabIndex = 23
        Me.ChkExportUsl.Text = "Экспорт услуг"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.RadioBtnExportTov_VidOplata_PD)
        Me.GroupBox8.Controls.Add(Me.RadioBtnExportTov_VidPD_Oplata)
        Me.GroupBox8.Controls.Add(Me.ChkExport)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(190, 17)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(160, 56)
        Me.GroupBox8.TabIndex = 18
        Me.GroupBox8.TabStop = False
        '
        'RadioBtnExportTov_VidOplata_PD
        '
        Me.RadioBtnExportTov_VidOplata_PD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnExportTov_VidOplata_PD.Location = New System.Drawing.Point(128, 32)
        Me.RadioBtnExportTov_VidOplata_PD.Name = "RadioBtnExportTov_VidOplata_PD"
        Me.RadioBtnExportTov_VidOplata_PD.Size = New System.Drawing.Size(16, 17)
        Me.RadioBtnExportTov_VidOplata_PD.TabIndex = 21
        '
        'RadioBtnExportTov_VidPD_Oplata
        '
        Me.RadioBtnExportTov_VidPD_Oplata.Checked = True
        Me.RadioBtnExportTov_VidPD_Oplata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnExportTov_VidPD_Oplata.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnExportTov_VidPD_Oplata.Location = New System.Drawing.Point(16, 32)
        Me.RadioBtnExportTov_VidPD_Oplata.Name = "RadioBtnExportTov_VidPD_Oplata"
        Me.RadioBtnExportTov_VidPD_Oplata.Size = New System.Drawing.Size(112, 17)
        Me.RadioBtnExportTov_VidPD_Oplata.TabIndex = 20
        Me.RadioBtnExportTov_VidPD_Oplata.TabStop = True
        Me.RadioBtnExportTov_VidPD_Oplata.Text = "ПД => Платежи "
        '
        'ChkExport
        '
        Me.ChkExport.Checked = True
        Me.ChkExport.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkExport.Location = New System.Drawing.Point(8, 8)
        Me.ChkExport.Name = "ChkExport"
        Me.ChkExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkExport.Size = New System.Drawing.Size(120, 20)
        Me.ChkExport.TabIndex = 19
        Me.ChkExport.Text = "Экспорт товаров"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RadioBtnImportUsl_VidPD_Oplata)
        Me.GroupBox7.Controls.Add(Me.RadioBtnImportUsl_VidOplata_PD)
        Me.GroupBox7.Controls.Add(Me.ChkImportUsl)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(10, 72)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(160, 56)
        Me.GroupBox7.TabIndex = 14
        Me.GroupBox7.TabStop = False
        '
        'RadioBtnImportUsl_VidPD_Oplata
        '
        Me.RadioBtnImportUsl_VidPD_Oplata.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnImportUsl_VidPD_Oplata.Location = New System.Drawing.Point(125, 33)
        Me.RadioBtnImportUsl_VidPD_Oplata.Name = "RadioBtnImportUsl_VidPD_Oplata"
        Me.RadioBtnImportUsl_VidPD_Oplata.Size = New System.Drawing.Size(16, 17)
        Me.RadioBtnImportUsl_VidPD_Oplata.TabIndex = 17
        '
        'RadioBtnImportUsl_VidOplata_PD
        '
        Me.RadioBtnImportUsl_VidOplata_PD.Checked = True
        Me.RadioBtnImportUsl_VidOplata_PD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnImportUsl_VidOplata_PD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnImportUsl_VidOplata_PD.Location = New System.Drawing.Point(16, 32)
        Me.RadioBtnImportUsl_VidOplata_PD.Name = "RadioBtnImportUsl_VidOplata_PD"
        Me.RadioBtnImportUsl_VidOplata_PD.Size = New System.Drawing.Size(112, 17)
        Me.RadioBtnImportUsl_VidOplata_PD.TabIndex = 16
        Me.RadioBtnImportUsl_VidOplata_PD.TabStop = True
        Me.RadioBtnImportUsl_VidOplata_PD.Text = "Платежи => ПД"
        '
        'ChkImportUsl
        '
        Me.ChkImportUsl.Checked = True
        Me.ChkImportUsl.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkImportUsl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkImportUsl.Location = New System.Drawing.Point(8, 8)
        Me.ChkImportUsl.Name = "ChkImportUsl"
        Me.ChkImportUsl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkImportUsl.Size = New System.Drawing.Size(144, 20)
        Me.ChkImportUsl.TabIndex = 15
        Me.ChkImportUsl.Text = "Импорт услуг"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ChkImport)
        Me.GroupBox6.Controls.Add(Me.RadioBtnImportTov_VidPD_Oplata)
        Me.GroupBox6.Controls.Add(Me.RadioBtnImportTov_VidOplata_PD)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(10, 17)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(160, 56)
        Me.GroupBox6.TabIndex = 10
        Me.GroupBox6.TabStop = False
        '
        'ChkImport
        '
        Me.ChkImport.Checked = True
        Me.ChkImport.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkImport.Location = New System.Drawing.Point(8, 8)
        Me.ChkImport.Name = "ChkImport"
        Me.ChkImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkImport.Size = New System.Drawing.Size(136, 20)
        Me.ChkImport.TabIndex = 11
        Me.ChkImport.Text = "Импорт товаров"
        '
        'RadioBtnImportTov_VidPD_Oplata
        '
        Me.RadioBtnImportTov_VidPD_Oplata.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnImportTov_VidPD_Oplata.Location = New System.Drawing.Point(125, 32)
        Me.RadioBtnImportTov_VidPD_Oplata.Name = "RadioBtnImportTov_VidPD_Oplata"
        Me.RadioBtnImportTov_VidPD_Oplata.Size = New System.Drawing.Size(16, 17)
        Me.RadioBtnImportTov_VidPD_Oplata.TabIndex = 13
        '
        'RadioBtnImportTov_VidOplata_PD
        '
        Me.RadioBtnImportTov_VidOplata_PD.Checked = True
        Me.RadioBtnImportTov_VidOplata_PD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnImportTov_VidOplata_PD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnImportTov_VidOplata_PD.Location = New System.Drawing.Point(16, 32)
        Me.RadioBtnImportTov_VidOplata_PD.Name = "RadioBtnImportTov_VidOplata_PD"
        Me.RadioBtnImportTov_VidOplata_PD.Size = New System.Drawing.Size(112, 17)
        Me.RadioBtnImportTov_VidOplata_PD.TabIndex = 12
        Me.RadioBtnImportTov_VidOplata_PD.TabStop = True
        Me.RadioBtnImportTov_VidOplata_PD.Text = "Платежи => ПД"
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
        Me.GroupBox5.Location = New System.Drawing.Point(8, 300)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(568, 63)
        Me.GroupBox5.TabIndex = 26
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Распределение"
        '
        'RadioBtnRaspred_All
        '
        Me.RadioBtnRaspred_All.Checked = True
        Me.RadioBtnRaspred_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnRaspred_All.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnRaspred_All.Location = New System.Drawing.Point(240, 40)
        Me.RadioBtnRaspred_All.Name = "RadioBtnRaspred_All"
        Me.RadioBtnRaspred_All.Size = New System.Drawing.Size(244, 17)
        Me.RadioBtnRaspred_All.TabIndex = 30
        Me.RadioBtnRaspred_All.TabStop = True
        Me.RadioBtnRaspred_All.Text = "Любые"
        '
        'RadioBtnRaspred_NotRasp
        '
        Me.RadioBtnRaspred_NotRasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnRaspred_NotRasp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnRaspred_NotRasp.Location = New System.Drawing.Point(16, 40)
        Me.RadioBtnRaspred_NotRasp.Name = "RadioBtnRaspred_NotRasp"
        Me.RadioBtnRaspred_NotRasp.Size = New System.Drawing.Size(200, 17)
        Me.RadioBtnRaspred_NotRasp.TabIndex = 29
        Me.RadioBtnRaspred_NotRasp.Text = "Нераспределенные"
        '
        'RadioBtnRaspred_Full
        '
        Me.RadioBtnRaspred_Full.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnRaspred_Full.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnRaspred_Full.Location = New System.Drawing.Point(16, 18)
        Me.RadioBtnRaspred_Full.Name = "RadioBtnRaspred_Full"
        Me.RadioBtnRaspred_Full.Size = New System.Drawing.Size(200, 17)
        Me.RadioBtnRaspred_Full.TabIndex = 27
        Me.RadioBtnRaspred_Full.Text = "Полностью распределенные"
        '
        'RadioBtnRaspred_Part
        '
        Me.RadioBtnRaspred_Part.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnRaspred_Part.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnRaspred_Part.Location = New System.Drawing.Point(240, 18)
        Me.RadioBtnRaspred_Part.Name = "RadioBtnRaspred_Part"
        Me.RadioBtnRaspred_Part.Size = New System.Drawing.Size(244, 17)
        Me.RadioBtnRaspred_Part.TabIndex = 28
        Me.RadioBtnRaspred_Part.Text = "Частично распределенные"
        '
        'GbPS
        '
        Me.GbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbPS.Controls.Add(Me.btnFindPS)
        Me.GbPS.Controls.Add(Me.cmbPS)
        Me.GbPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbPS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbPS.Location = New System.Drawing.Point(8, 104)
        Me.GbPS.Name = "GbPS"
        Me.GbPS.Size = New System.Drawing.Size(568, 48)
        Me.GbPS.TabIndex = 6
        Me.GbPS.TabStop = False
        Me.GbPS.Text = "Паспорт сделки"
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(536, 15)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 8
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Items.AddRange(New Object() {"< все >"})
        Me.cmbPS.Location = New System.Drawing.Point(10, 16)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(518, 21)
        Me.cmbPS.TabIndex = 7
        '
        'GbResidents
        '
        Me.GbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbResidents.Controls.Add(Me.btnFindResident)
        Me.GbResidents.Controls.Add(Me.cmbResidents)
        Me.GbResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbResidents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbResidents.Location = New System.Drawing.Point(8, 8)
        Me.GbResidents.Name = "GbResidents"
        Me.GbResidents.Size = New System.Drawing.Size(568, 48)
        Me.GbResidents.TabIndex = 0
        Me.GbResidents.TabStop = False
        Me.GbResidents.Text = "Клиент Банка"
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(536, 15)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 2
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(10, 16)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(518, 21)
        Me.cmbResidents.TabIndex = 1
        '
        'GbDogovor
        '
        Me.GbDogovor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbDogovor.Controls.Add(Me.btnFindDogovor)
        Me.GbDogovor.Controls.Add(Me.cmbDogovor)
        Me.GbDogovor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbDogovor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbDogovor.Location = New System.Drawing.Point(8, 56)
        Me.GbDogovor.Name = "GbDogovor"
        Me.GbDogovor.Size = New System.Drawing.Size(568, 48)
        Me.GbDogovor.TabIndex = 3
        Me.GbDogovor.TabStop = False
        Me.GbDogovor.Text = "Контракт (Договор)"
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.Location = New System.Drawing.Point(536, 15)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(26, 23)
        Me.btnFindDogovor.TabIndex = 5
        '
        'cmbDogovor
        '
        Me.cmbDogovor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDogovor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDogovor.Items.AddRange(New Object() {"< все >"})
        Me.cmbDogovor.Location = New System.Drawing.Point(10, 16)
        Me.cmbDogovor.Name = "cmbDogovor"
        Me.cmbDogovor.Size = New System.Drawing.Size(518, 21)
        Me.cmbDogovor.TabIndex = 4
        '
        'FrmOTCHET_RASPRED
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(582, 446)
        Me.Controls.Add(Me.GbDogovor)
        Me.Controls.Add(Me.GbPS)
        Me.Controls.Add(Me.GbResidents)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(598, 484)
        Me.Name = "FrmOTCHET_RASPRED"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Контроль распределения"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GbPS.ResumeLayout(False)
        Me.GbResidents.ResumeLayout(False)
        Me.GbDogovor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmXmlDoc_InPart
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.gbIN_PART = New System.Windows.Forms.GroupBox()
        Me.txtPRIZ_AFFILIATED = New System.Windows.Forms.Label()
        Me.cbPRIZ_AFFILIATED = New System.Windows.Forms.CheckBox()
        Me.tbD102 = New System.Windows.Forms.TextBox()
        Me.tbD101 = New System.Windows.Forms.TextBox()
        Me.cmbD103 = New System.Windows.Forms.ComboBox()
        Me.txtD101 = New System.Windows.Forms.Label()
        Me.txtD103 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.bSave = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.gbIN_PART.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbIN_PART
        '
        Me.gbIN_PART.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gbIN_PART.Controls.Add(Me.txtPRIZ_AFFILIATED)
        Me.gbIN_PART.Controls.Add(Me.cbPRIZ_AFFILIATED)
        Me.gbIN_PART.Controls.Add(Me.tbD102)
        Me.gbIN_PART.Controls.Add(Me.tbD101)
        Me.gbIN_PART.Controls.Add(Me.cmbD103)
        Me.gbIN_PART.Controls.Add(Me.txtD101)
        Me.gbIN_PART.Controls.Add(Me.txtD103)
        Me.gbIN_PART.Controls.Add(Me.TableLayoutPanel2)
        Me.gbIN_PART.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbIN_PART.Location = New System.Drawing.Point(12, 12)
        Me.gbIN_PART.Margin = New System.Windows.Forms.Padding(12, 10, 12, 3)
        Me.gbIN_PART.Name = "gbIN_PART"
        Me.gbIN_PART.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.gbIN_PART.Size = New System.Drawing.Size(516, 105)
        Me.gbIN_PART.TabIndex = 0
        Me.gbIN_PART.TabStop = False
        Me.gbIN_PART.Text = "Реквизиты нерезидента"
        '
        'txtPRIZ_AFFILIATED
        '
        Me.txtPRIZ_AFFILIATED.BackColor = System.Drawing.Color.Silver
        Me.txtPRIZ_AFFILIATED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPRIZ_AFFILIATED.Location = New System.Drawing.Point(8, 75)
        Me.txtPRIZ_AFFILIATED.Name = "txtPRIZ_AFFILIATED"
        Me.txtPRIZ_AFFILIATED.Size = New System.Drawing.Size(181, 21)
        Me.txtPRIZ_AFFILIATED.TabIndex = 37
        Me.txtPRIZ_AFFILIATED.Text = "Признак аффилированного лица"
        Me.txtPRIZ_AFFILIATED.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbPRIZ_AFFILIATED
        '
        Me.cbPRIZ_AFFILIATED.AutoSize = True
        Me.cbPRIZ_AFFILIATED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbPRIZ_AFFILIATED.Location = New System.Drawing.Point(195, 80)
        Me.cbPRIZ_AFFILIATED.Name = "cbPRIZ_AFFILIATED"
        Me.cbPRIZ_AFFILIATED.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.cbPRIZ_AFFILIATED.Size = New System.Drawing.Size(17, 14)
        Me.cbPRIZ_AFFILIATED.TabIndex = 4
        Me.cbPRIZ_AFFILIATED.UseVisualStyleBackColor = False
        '
        'tbD102
        '
        Me.tbD102.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD102.Location = New System.Drawing.Point(195, 49)
        Me.tbD102.MaxLength = 500
        Me.tbD102.Name = "tbD102"
        Me.tbD102.Size = New System.Drawing.Size(312, 20)
        Me.tbD102.TabIndex = 3
        '
        'tbD101
        '
        Me.tbD101.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD101.Location = New System.Drawing.Point(122, 23)
        Me.tbD101.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.tbD101.MaxLength = 600
        Me.tbD101.Name = "tbD101"
        Me.tbD101.Size = New System.Drawing.Size(385, 20)
        Me.tbD101.TabIndex = 1
        '
        'cmbD103
        '
        Me.cmbD103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbD103.FormattingEnabled = True
        Me.cmbD103.Location = New System.Drawing.Point(122, 49)
        Me.cmbD103.MaxLength = 6
        Me.cmbD103.Name = "cmbD103"
        Me.cmbD103.Size = New System.Drawing.Size(67, 21)
        Me.cmbD103.TabIndex = 2
        '
        'txtD101
        '
        Me.txtD101.BackColor = System.Drawing.Color.Silver
        Me.txtD101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD101.Location = New System.Drawing.Point(8, 23)
        Me.txtD101.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.txtD101.Name = "txtD101"
        Me.txtD101.Size = New System.Drawing.Size(108, 20)
        Me.txtD101.TabIndex = 36
        Me.txtD101.Text = "Наименование"
        Me.txtD101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD103
        '
        Me.txtD103.BackColor = System.Drawing.Color.Silver
        Me.txtD103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD103.Location = New System.Drawing.Point(8, 49)
        Me.txtD103.Name = "txtD103"
        Me.txtD103.Size = New System.Drawing.Size(109, 21)
        Me.txtD103.TabIndex = 35
        Me.txtD103.Text = "Код страны"
        Me.txtD103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(9, 17)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(0, 0)
        Me.TableLayoutPanel2.TabIndex = 31
        '
        'bSave
        '
        Me.bSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bSave.Location = New System.Drawing.Point(316, 138)
        Me.bSave.Margin = New System.Windows.Forms.Padding(3, 12, 0, 12)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(102, 31)
        Me.bSave.TabIndex = 5
        Me.bSave.Text = "Добавить"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(427, 138)
        Me.bCancel.Margin = New System.Windows.Forms.Padding(0, 12, 12, 12)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(102, 31)
        Me.bCancel.TabIndex = 6
        Me.bCancel.Text = "Закрыть"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'FrmXmlDoc_InPart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(539, 181)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.gbIN_PART)
        Me.Icon = My.Resources.Resources.ico_InPart
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(555, 194)
        Me.Name = "FrmXmlDoc_InPart"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Сведения о нерезиденте"
        Me.gbIN_PART.ResumeLayout(False)
        Me.gbIN_PART.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbIN_PART As Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As Windows.Forms.TableLayoutPanel
    Friend WithEvents bSave As Windows.Forms.Button
    Friend WithEvents bCancel As Windows.Forms.Button
    Friend WithEvents tbD101 As Windows.Forms.TextBox
    Friend WithEvents cmbD103 As Windows.Forms.ComboBox
    Friend WithEvents txtD101 As Windows.Forms.Label
    Friend WithEvents txtD103 As Windows.Forms.Label
    Friend WithEvents tbD102 As Windows.Forms.TextBox
    Friend WithEvents cbPRIZ_AFFILIATED As Windows.Forms.CheckBox
    Friend WithEvents txtPRIZ_AFFILIATED As Windows.Forms.Label
End Class

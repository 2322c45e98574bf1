Partial Class FrmGlobalSearch
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim DataGridViewCellStyle142 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle143 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle144 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle145 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle146 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle147 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle148 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle149 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle150 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle151 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle152 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle153 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle154 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle155 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle156 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle157 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle158 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle159 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle160 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle161 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle162 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle163 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle164 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle165 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle166 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle167 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle168 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle169 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGlobalSearch))
        '
        'N_KOR
        '
        DataGridViewCellStyle142.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.DefaultCellStyle = DataGridViewCellStyle142
        Me.N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.N_KOR.Name = "N_KOR"
        Me.N_KOR.ReadOnly = True
        '
        'D_IZM_FOR_KOR
        '
        Me.D_IZM_FOR_KOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_IZM_FOR_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_IZM_FOR_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_IZM_FOR_KOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_IZM_FOR_KOR.DataPropertyName = "D_IZM_FOR_KOR"
        DataGridViewCellStyle143.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle143.Format = "dd.MM.yyyy"
        Me.D_IZM_FOR_KOR.DefaultCellStyle = DataGridViewCellStyle143
        Me.D_IZM_FOR_KOR.HeaderText = "Дата документа-основания корректировки ПД"
        Me.D_IZM_FOR_KOR.Name = "D_IZM_FOR_KOR"
        Me.D_IZM_FOR_KOR.ReadOnly = True
        Me.D_IZM_FOR_KOR.Visible = False
        Me.D_IZM_FOR_KOR.Width = 131
        '
        'PRIM_VBK
        '
        Me.PRIM_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_VBK.DataPropertyName = "PRIM_VBK"
        DataGridViewCellStyle144.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK.DefaultCellStyle = DataGridViewCellStyle144
        Me.PRIM_VBK.HeaderText = "Примечание"
        Me.PRIM_VBK.Name = "PRIM_VBK"
        Me.PRIM_VBK.ReadOnly = True
        Me.PRIM_VBK.Width = 165
        '
        'PR_N_RAZDEL_VBK
        '
        Me.PR_N_RAZDEL_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_N_RAZDEL_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_N_RAZDEL_VBK.DataPropertyName = "PR_N_RAZDEL_VBK"
        DataGridViewCellStyle145.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_N_RAZDEL_VBK.DefaultCellStyle = DataGridViewCellStyle145
        Me.PR_N_RAZDEL_VBK.HeaderText = "Номер подраздела в ВБК"
        Me.PR_N_RAZDEL_VBK.Name = "PR_N_RAZDEL_VBK"
        Me.PR_N_RAZDEL_VBK.ReadOnly = True
        Me.PR_N_RAZDEL_VBK.Width = 75
        '
        'PR_NOT_CALC
        '
        Me.PR_NOT_CALC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_NOT_CALC.DataPropertyName = "PR_NOT_CALC"
        DataGridViewCellStyle146.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle146.NullValue = Nothing
        Me.PR_NOT_CALC.DefaultCellStyle = DataGridViewCellStyle146
        Me.PR_NOT_CALC.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_CALC.HeaderText = "Не отображать в ВБК"
        Me.PR_NOT_CALC.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.PR_NOT_CALC.Name = "PR_NOT_CALC"
        Me.PR_NOT_CALC.ReadOnly = True
        Me.PR_NOT_CALC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_NOT_CALC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_NOT_CALC.Width = 96
        '
        'PR_NOT_SALDO
        '
        Me.PR_NOT_SALDO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_NOT_SALDO.DataPropertyName = "PR_NOT_SALDO"
        DataGridViewCellStyle147.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle147.NullValue = Nothing
        Me.PR_NOT_SALDO.DefaultCellStyle = DataGridViewCellStyle147
        Me.PR_NOT_SALDO.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_SALDO.HeaderText = "Не использовать в расчётах ВБК"
        Me.PR_NOT_SALDO.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.PR_NOT_SALDO.Name = "PR_NOT_SALDO"
        Me.PR_NOT_SALDO.ReadOnly = True
        Me.PR_NOT_SALDO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_NOT_SALDO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_NOT_SALDO.Width = 112
        '
        'PRIM_VBK_GR12
        '
        Me.PRIM_VBK_GR12.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK_GR12.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_VBK_GR12.DataPropertyName = "PRIM_VBK_GR12"
        DataGridViewCellStyle148.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK_GR12.DefaultCellStyle = DataGridViewCellStyle148
        Me.PRIM_VBK_GR12.HeaderText = "Дополнительная информация по ДТ"
        Me.PRIM_VBK_GR12.Name = "PRIM_VBK_GR12"
        Me.PRIM_VBK_GR12.ReadOnly = True
        Me.PRIM_VBK_GR12.Width = 205
        '
        'LAST_D_LOAD_GTD
        '
        Me.LAST_D_LOAD_GTD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_D_LOAD_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_D_LOAD_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_D_LOAD_GTD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.LAST_D_LOAD_GTD.DataPropertyName = "LAST_D_LOAD_GTD"
        DataGridViewCellStyle149.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle149.Format = "dd.MM.yyyy"
        Me.LAST_D_LOAD_GTD.DefaultCellStyle = DataGridViewCellStyle149
        Me.LAST_D_LOAD_GTD.HeaderText = "Дата загрузки ДТ из ФТС России"
        Me.LAST_D_LOAD_GTD.Name = "LAST_D_LOAD_GTD"
        Me.LAST_D_LOAD_GTD.ReadOnly = True
        Me.LAST_D_LOAD_GTD.Width = 107
        '
        'KOR_GTD
        '
        Me.KOR_GTD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KOR_GTD.DataPropertyName = "KOR_GTD"
        DataGridViewCellStyle150.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle150.NullValue = Nothing
        Me.KOR_GTD.DefaultCellStyle = DataGridViewCellStyle150
        Me.KOR_GTD.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR_GTD.HeaderText = "Признак изменения ДТ со стороны ФТС"
        Me.KOR_GTD.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.KOR_GTD.Name = "KOR_GTD"
        Me.KOR_GTD.ReadOnly = True
        Me.KOR_GTD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KOR_GTD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.KOR_GTD.Width = 118
        '
        'N_KOR_GTD
        '
        Me.N_KOR_GTD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_KOR_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KOR_GTD.DataPropertyName = "N_KOR_GTD"
        DataGridViewCellStyle151.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR_GTD.DefaultCellStyle = DataGridViewCellStyle151
        Me.N_KOR_GTD.HeaderText = "Порядковый номер корректировки со стороны ФТС"
        Me.N_KOR_GTD.Name = "N_KOR_GTD"
        Me.N_KOR_GTD.ReadOnly = True
        Me.N_KOR_GTD.Width = 140
        '
        'GridViewTextBoxColumn24
        '
        Me.GridViewTextBoxColumn24.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn24.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn24.DataPropertyName = "PRIM"
        DataGridViewCellStyle152.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle152
        Me.GridViewTextBoxColumn24.HeaderText = "Особые отметки банка"
        Me.GridViewTextBoxColumn24.Name = "GridViewTextBoxColumn24"
        Me.GridViewTextBoxColumn24.ReadOnly = True
        Me.GridViewTextBoxColumn24.Width = 174
        '
        'KONTR_SROK
        '
        Me.KONTR_SROK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KONTR_SROK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KONTR_SROK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KONTR_SROK.DataPropertyName = "KONTR_SROK"
        DataGridViewCellStyle153.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KONTR_SROK.DefaultCellStyle = DataGridViewCellStyle153
        Me.KONTR_SROK.HeaderText = "Контрактный срок"
        Me.KONTR_SROK.Name = "KONTR_SROK"
        Me.KONTR_SROK.ReadOnly = True
        Me.KONTR_SROK.Visible = False
        Me.KONTR_SROK.Width = 90
        '
        'PR_911
        '
        Me.PR_911.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_911.DataPropertyName = "PR_911"
        DataGridViewCellStyle154.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle154.NullValue = Nothing
        Me.PR_911.DefaultCellStyle = DataGridViewCellStyle154
        Me.PR_911.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_911.HeaderText = "Оформлен на основании пункта 8.1.1 181-И"
        Me.PR_911.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.PR_911.Name = "PR_911"
        Me.PR_911.ReadOnly = True
        Me.PR_911.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_911.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_911.Width = 128
        '
        'PR_134
        '
        Me.PR_134.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_134.DataPropertyName = "PR_134"
        DataGridViewCellStyle155.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle155.NullValue = Nothing
        Me.PR_134.DefaultCellStyle = DataGridViewCellStyle155
        Me.PR_134.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_134.HeaderText = "Оформлен на основании пункта 11.3 181-И"
        Me.PR_134.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.PR_134.Name = "PR_134"
        Me.PR_134.ReadOnly = True
        Me.PR_134.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_134.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_134.Width = 125
        '
        'PR_PDT
        '
        Me.PR_PDT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_PDT.DataPropertyName = "PR_PDT"
        DataGridViewCellStyle156.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle156.NullValue = Nothing
        Me.PR_PDT.DefaultCellStyle = DataGridViewCellStyle156
        Me.PR_PDT.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PDT.HeaderText = "ПДТ"
        Me.PR_PDT.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.PR_PDT.Name = "PR_PDT"
        Me.PR_PDT.ReadOnly = True
        Me.PR_PDT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_PDT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_PDT.Width = 53
        '
        'PR_PERERAB
        '
        Me.PR_PERERAB.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_PERERAB.DataPropertyName = "PR_PERERAB"
        DataGridViewCellStyle157.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle157.NullValue = Nothing
        Me.PR_PERERAB.DefaultCellStyle = DataGridViewCellStyle157
        Me.PR_PERERAB.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PERERAB.HeaderText = "Продукт переработки или ремонта оборудования"
        Me.PR_PERERAB.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.PR_PERERAB.Name = "PR_PERERAB"
        Me.PR_PERERAB.ReadOnly = True
        Me.PR_PERERAB.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_PERERAB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_PERERAB.Width = 150
        '
        'D_VVOZ_TOV
        '
        Me.D_VVOZ_TOV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_VVOZ_TOV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_VVOZ_TOV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_VVOZ_TOV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_VVOZ_TOV.DataPropertyName = "D_VVOZ_TOV"
        DataGridViewCellStyle158.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle158.Format = "dd.MM.yyyy"
        Me.D_VVOZ_TOV.DefaultCellStyle = DataGridViewCellStyle158
        Me.D_VVOZ_TOV.HeaderText = "Дата ввоза товаров"
        Me.D_VVOZ_TOV.Name = "D_VVOZ_TOV"
        Me.D_VVOZ_TOV.ReadOnly = True
        Me.D_VVOZ_TOV.Width = 89
        '
        'D_PRED_TAX
        '
        Me.D_PRED_TAX.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PRED_TAX.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED_TAX.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED_TAX.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_PRED_TAX.DataPropertyName = "D_PRED_TAX"
        DataGridViewCellStyle159.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle159.Format = "dd.MM.yyyy"
        Me.D_PRED_TAX.DefaultCellStyle = DataGridViewCellStyle159
        Me.D_PRED_TAX.HeaderText = "Дата представления в налоговый орган заявления о ввозе товаров"
        Me.D_PRED_TAX.Name = "D_PRED_TAX"
        Me.D_PRED_TAX.ReadOnly = True
        Me.D_PRED_TAX.Width = 185
        '
        'D_TAX
        '
        Me.D_TAX.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_TAX.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_TAX.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_TAX.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_TAX.DataPropertyName = "D_TAX"
        DataGridViewCellStyle160.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle160.Format = "dd.MM.yyyy"
        Me.D_TAX.DefaultCellStyle = DataGridViewCellStyle160
        Me.D_TAX.HeaderText = "Дата уплаты косвенных налогов"
        Me.D_TAX.Name = "D_TAX"
        Me.D_TAX.ReadOnly = True
        Me.D_TAX.Width = 114
        '
        'D_PRED_STAT
        '
        Me.D_PRED_STAT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PRED_STAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED_STAT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED_STAT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_PRED_STAT.DataPropertyName = "D_PRED_STAT"
        DataGridViewCellStyle161.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle161.Format = "dd.MM.yyyy"
        Me.D_PRED_STAT.DefaultCellStyle = DataGridViewCellStyle161
        Me.D_PRED_STAT.HeaderText = "Дата представления статистической формы"
        Me.D_PRED_STAT.Name = "D_PRED_STAT"
        Me.D_PRED_STAT.ReadOnly = True
        Me.D_PRED_STAT.Visible = False
        Me.D_PRED_STAT.Width = 141
        '
        'PD_D_LOAD
        '
        Me.PD_D_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.PD_D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle162.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle162.Format = "dd.MM.yyyy"
        DataGridViewCellStyle162.NullValue = Nothing
        Me.PD_D_LOAD.DefaultCellStyle = DataGridViewCellStyle162
        Me.PD_D_LOAD.HeaderText = "Дата загрузки из АБС"
        Me.PD_D_LOAD.Name = "PD_D_LOAD"
        Me.PD_D_LOAD.ReadOnly = True
        Me.PD_D_LOAD.Visible = False
        Me.PD_D_LOAD.Width = 73
        '
        'PD_D_AUTHORISE
        '
        Me.PD_D_AUTHORISE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_D_AUTHORISE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_D_AUTHORISE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_D_AUTHORISE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.PD_D_AUTHORISE.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle163.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle163.Format = "dd.MM.yyyy"
        Me.PD_D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle163
        Me.PD_D_AUTHORISE.HeaderText = "Дата авторизации"
        Me.PD_D_AUTHORISE.Name = "PD_D_AUTHORISE"
        Me.PD_D_AUTHORISE.ReadOnly = True
        Me.PD_D_AUTHORISE.Visible = False
        Me.PD_D_AUTHORISE.Width = 95
        '
        'GridViewTextBoxColumn47
        '
        Me.GridViewTextBoxColumn47.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn47.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn47.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle164.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn47.DefaultCellStyle = DataGridViewCellStyle164
        Me.GridViewTextBoxColumn47.HeaderText = "Уникальный идентификатор ПД"
        Me.GridViewTextBoxColumn47.Name = "GridViewTextBoxColumn47"
        Me.GridViewTextBoxColumn47.ReadOnly = True
        Me.GridViewTextBoxColumn47.Visible = False
        Me.GridViewTextBoxColumn47.Width = 165
        '
        'PD_SPR_GUID
        '
        Me.PD_SPR_GUID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_SPR_GUID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_SPR_GUID.DataPropertyName = "SPR_GUID"
        DataGridViewCellStyle165.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_SPR_GUID.DefaultCellStyle = DataGridViewCellStyle165
        Me.PD_SPR_GUID.HeaderText = "Уникальный идентификатор СПД"
        Me.PD_SPR_GUID.Name = "PD_SPR_GUID"
        Me.PD_SPR_GUID.ReadOnly = True
        Me.PD_SPR_GUID.Visible = False
        Me.PD_SPR_GUID.Width = 165
        '
        'D_UNLOAD_SELNEZO
        '
        Me.D_UNLOAD_SELNEZO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_UNLOAD_SELNEZO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_UNLOAD_SELNEZO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_UNLOAD_SELNEZO.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_UNLOAD_SELNEZO.DataPropertyName = "D_UNLOAD_SELNEZO"
        DataGridViewCellStyle166.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle166.Format = "dd.MM.yyyy"
        Me.D_UNLOAD_SELNEZO.DefaultCellStyle = DataGridViewCellStyle166
        Me.D_UNLOAD_SELNEZO.HeaderText = "Дата выгрузки в ВК УВЭД"
        Me.D_UNLOAD_SELNEZO.Name = "D_UNLOAD_SELNEZO"
        Me.D_UNLOAD_SELNEZO.ReadOnly = True
        Me.D_UNLOAD_SELNEZO.Visible = False
        Me.D_UNLOAD_SELNEZO.Width = 87
        '
        'SPR_ID_SELNEZO
        '
        Me.SPR_ID_SELNEZO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_ID_SELNEZO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID_SELNEZO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID_SELNEZO.DataPropertyName = "SPR_ID_SELNEZO"
        DataGridViewCellStyle167.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID_SELNEZO.DefaultCellStyle = DataGridViewCellStyle167
        Me.SPR_ID_SELNEZO.HeaderText = "Номер СПД в ВК УВЭД"
        Me.SPR_ID_SELNEZO.Name = "SPR_ID_SELNEZO"
        Me.SPR_ID_SELNEZO.ReadOnly = True
        Me.SPR_ID_SELNEZO.Visible = False
        Me.SPR_ID_SELNEZO.Width = 78
        '
        'NPP_SELNEZO
        '
        Me.NPP_SELNEZO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NPP_SELNEZO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_SELNEZO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP_SELNEZO.DataPropertyName = "NPP_SELNEZO"
        DataGridViewCellStyle168.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_SELNEZO.DefaultCellStyle = DataGridViewCellStyle168
        Me.NPP_SELNEZO.HeaderText = "Номер строки СПД в ВК УВЭД"
        Me.NPP_SELNEZO.Name = "NPP_SELNEZO"
        Me.NPP_SELNEZO.ReadOnly = True
        Me.NPP_SELNEZO.Visible = False
        Me.NPP_SELNEZO.Width = 96
        '
        'UNI_ID
        '
        Me.UNI_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UNI_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UNI_ID.DataPropertyName = "UNI_ID"
        DataGridViewCellStyle169.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UNI_ID.DefaultCellStyle = DataGridViewCellStyle169
        Me.UNI_ID.HeaderText = "Уникальный идентификатор строки СПД в ВК УВЭД"
        Me.UNI_ID.Name = "UNI_ID"
        Me.UNI_ID.ReadOnly = True
        Me.UNI_ID.Visible = False
        Me.UNI_ID.Width = 210
        '
        'FrmGlobalSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(893, 598)
        Me.Controls.Add(Me.btnResidentCurrent)
        Me.Controls.Add(Me.btnResidentClear)
        Me.Controls.Add(Me.btnResidentFindInCmb)
        Me.Controls.Add(Me.btnShowDoc)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.cmbResidents)
        Me.Controls.Add(Me.cmbGroups)
        Me.Controls.Add(Me.lbResidents)
        Me.Controls.Add(Me.lbGroups)
        Me.Controls.Add(Me.tabGlobalSearch)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmGlobalSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Поиск документов"
        Me.tabGlobalSearch.ResumeLayout(False)
        Me.tabResident.ResumeLayout(False)
        Me.tabResident.PerformLayout()
        Me.gbResidents.ResumeLayout(False)
        CType(Me.GridResidents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntMnuGrid.ResumeLayout(False)
        Me.tabDogovor.ResumeLayout(False)
        Me.tabDogovor.PerformLayout()
        Me.gbDogovor.ResumeLayout(False)
        CType(Me.GridDogovor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabUK.ResumeLayout(False)
        Me.tabUK.PerformLayout()
        Me.gbPS.ResumeLayout(False)
        CType(Me.GridUK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPD.ResumeLayout(False)
        Me.tabPD.PerformLayout()
        Me.gbPD.ResumeLayout(False)
        CType(Me.GridPD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOplata.ResumeLayout(False)
        Me.tabOplata.PerformLayout()
        Me.gbOplata.ResumeLayout(False)
        CType(Me.GridOplata, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

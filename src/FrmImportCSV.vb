' Lets the user pick one text file to import, and sets the form up on load for the import kind
' read from VK.TypeCsv. The load handler sets the dialog's filter, the window title and which
' options are shown, and disables the run button for audit users. The select button copies the
' dialog's chosen path into the text box. The exit button clears that path before closing the
' form.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports BCCAS

Partial Public Class FrmImportCSV
    Inherits Form

#Region " VAR "

    Private Razdelitel As String = "#"
    Private FileName As String
    Private FileCount As Integer
    Private StringCount As Integer
    Private RC As Integer 'Return Code

    ''' <summary>
    ''' Each default name here is one of the TypeCsv values handled in Form1_Load, with a .D
    ''' extension added.
    ''' </summary>
    Private PDName As String = "SPR_CONFIRM.D"
    Private ValOperName As String = "SPR_VAL_OPR.D"
    Private OplName As String = "OPLATA.D"
    Private PsName As String = "PS.D"
    Private ResidentName As String = "RESIDENT.D"
    Private LogInOutName As String = "LOG_IN_OUT.D"
    Private protokol As String = "ProtokolCSV.txt"
    Private ItogFile As String = "ErrorRecFile.txt"
    Private WorkPath As String
    Private NumFileProtokol As Integer
    Private NumItogFile As Integer
    Private NumFileData As Integer
    Private CountRecInFile As Integer
    Private CurStyl As New System.Globalization.NumberFormatInfo
    ''' <summary>
    ''' Read once, when the form is built, as the path of the Windows system folder.
    ''' </summary>
    Private WinDirectory As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
    Private GoodRec As Integer
    Private BadRec As Integer
    ''' <summary>
    ''' Holds a single tab character.
    ''' </summary>
    Private sParagraf As String = ControlChars.Tab

#End Region
#Region " Designer "

    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnSelectFile As System.Windows.Forms.Button
    Friend WithEvents TBoxFileName As System.Windows.Forms.TextBox
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnRun As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ProgressBarCountRec As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnProtokol As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LblItogi As System.Windows.Forms.Label
    Friend WithEvents chkCheck_F402_Complete As System.Windows.Forms.CheckBox
    Friend WithEvents chkDelFile As System.Windows.Forms.CheckBox
    Friend WithEvents chkOKInfo As System.Windows.Forms.CheckBox
    Private strWARN_MSG As String = ""
    Private strERROR_MSG As String = ""
#End Region

#Region " Windows Form Designer generated code "

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The designer container is released only on an explicit dispose and only if it was created;
    ''' the base form is always disposed last.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImportCSV))
        Me.BtnSelectFile = New System.Windows.Forms.Button
        Me.TBoxFileName = New System.Windows.Forms.TextBox
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.BtnRun = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.ProgressBarCountRec = New System.Windows.Forms.ProgressBar
        Me.BtnProtokol = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LblItogi = New System.Windows.Forms.Label
        Me.chkCheck_F402_Complete = New System.Windows.Forms.CheckBox
        Me.chkDelFile = New System.Windows.Forms.CheckBox
        Me.chkOKInfo = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSelectFile
        '
        Me.BtnSelectFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelectFile.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnSelectFile.Location = New System.Drawing.Point(627, 25)
        Me.BtnSelectFile.Name = "BtnSelectFile"
        Me.BtnSelectFile.Size = New System.Drawing.Size(26, 22)
        Me.BtnSelectFile.TabIndex = 0
        '
        'TBoxFileName
        '
        Me.TBoxFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBoxFileName.Location = New System.Drawing.Point(6, 26)
        Me.TBoxFileName.Name = "TBoxFileName"
        Me.TBoxFileName.Size = New System.Drawing.Size(615, 20)
        Me.TBoxFileName.TabIndex = 1
        '
        'OFD
        '
        Me.OFD.Title = "Выбрать файл для переноса данных"
        '
        'BtnRun
        '
        Me.BtnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnRun.Location = New System.Drawing.Point(465, 213)
        Me.BtnRun.Name = "BtnRun"
        Me.BtnRun.Size = New System.Drawing.Size(100, 30)
        Me.BtnRun.TabIndex = 4
        Me.BtnRun.Text = "Загрузить"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(571, 213)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 30)
        Me.BtnExit.TabIndex = 5
        Me.BtnExit.Text = "Закрыть"
        '
        'ProgressBarCountRec
        '
        Me.ProgressBarCountRec.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarCountRec.Location = New System.Drawing.Point(6, 19)
        Me.ProgressBarCountRec.Name = "ProgressBarCountRec"
        Me.ProgressBarCountRec.Size = New System.Drawing.Size(647, 15)
        Me.ProgressBarCountRec.TabIndex = 9
        '
        'BtnProtokol
        '
        Me.BtnProtokol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnProtokol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnProtokol.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnProtokol.Location = New System.Drawing.Point(12, 213)
        Me.BtnProtokol.Name = "BtnProtokol"
        Me.BtnProtokol.Size = New System.Drawing.Size(212, 30)
        Me.BtnProtokol.TabIndex = 10
        Me.BtnProtokol.Text = "Просмотреть протокол загрузки"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TBoxFileName)
        Me.GroupBox1.Controls.Add(Me.BtnSelectFile)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(659, 51)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Полный путь и имя файла"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ProgressBarCountRec)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 141)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(659, 45)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        '
        'LblItogi
        '
        Me.LblItogi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LblItogi.Location = New System.Drawing.Point(8, 194)
        Me.LblItogi.Name = "LblItogi"
        Me.LblItogi.Size = New System.Drawing.Size(424, 13)
        Me.LblItogi.TabIndex = 13
        Me.LblItogi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCheck_F402_Complete
        '
        Me.chkCheck_F402_Complete.AutoSize = True
        Me.chkCheck_F402_Complete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCheck_F402_Complete.Location = New System.Drawing.Point(13, 121)
        Me.chkCheck_F402_Complete.Name = "chkCheck_F402_Complete"
        Me.chkCheck_F402_Complete.Size = New System.Drawing.Size(569, 17)
        Me.chkCheck_F402_Complete.TabIndex = 42
        Me.chkCheck_F402_Complete.Text = "Контролировать логическую целостность заполнения реквизитов платежей для отчёта п" & _
            "о форме 0409402"
        '
        'chkDelFile
        '
        Me.chkDelFile.AutoSize = True
        Me.chkDelFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkDelFile.Location = New System.Drawing.Point(13, 73)
        Me.chkDelFile.Name = "chkDelFile"
        Me.chkDelFile.Size = New System.Drawing.Size(220, 17)
        Me.chkDelFile.TabIndex = 43
        Me.chkDelFile.Text = "Удалить успешно обработанный файл"
        '
        'chkOKInfo
        '
        Me.chkOKInfo.AutoSize = True
        Me.chkOKInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkOKInfo.Location = New System.Drawing.Point(13, 96)
        Me.chkOKInfo.Name = "chkOKInfo"
        Me.chkOKInfo.Size = New System.Drawing.Size(377, 17)
        Me.chkOKInfo.TabIndex = 44
        Me.chkOKInfo.Text = "Включить в протокол информацию об успешно загруженных строках"
        '
        'FrmImportCSV
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(683, 252)
        Me.Controls.Add(Me.chkOKInfo)
        Me.Controls.Add(Me.chkDelFile)
        Me.Controls.Add(Me.chkCheck_F402_Complete)
        Me.Controls.Add(Me.LblItogi)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnProtokol)
        Me.Controls.Add(Me.BtnRun)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(699, 291)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(699, 291)
        Me.Name = "FrmImportCSV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Загрузка информации из текстовых файлов"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

#Region " Load Form "

    ''' <summary>
    ''' Runs each time the form is shown, so the settings below replace whatever the designer set.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Проверяем относится ли текущий пользователь к группе Аудита, если да - запрещаем загрузку
        If Current.User.IsAUDIT = True Then
            ' The form still opens for audit users, but they cannot start a load.
            BtnRun.Enabled = False
        End If

        ' RestoreDirectory makes the dialog put the process's current directory back after it
        ' closes.
        OFD.Multiselect = False
        OFD.RestoreDirectory = True

        LblItogi.Text = ""
        BtnProtokol.Enabled = False
        ' This pattern becomes the second entry of each filter below.
        Dim vFileFiltype As String = "*.d;*.txt;*.csv"

        ' A TypeCsv value not listed here leaves the designer's filter and title unchanged.
        Select Case VK.TypeCsv
            Case "OPLATA"
                OFD.Filter = "All files (*.*)|*.*|Файлы с информацией платежей|" & vFileFiltype
                Me.Text = "Загрузка информации из текстовых файлов (Платежи)"
            Case "SPR_CONFIRM"
                OFD.Filter = "All files (*.*)|*.*|Файлы с информацией ПД|" & vFileFiltype
                Me.Text = "Загрузка информации из текстовых файлов (Справки о подтверждающих документах)"
            Case "PS"
                OFD.Filter = "All files (*.*)|*.*|Файлы с информацией ПС|" & vFileFiltype
                Me.Text = "Загрузка информации из текстовых файлов (Паспорта сделок)"
            Case "RESIDENT"
                OFD.Filter = "All files (*.*)|*.*|Файлы с информацией о Клиентах|" & vFileFiltype
                Me.Text = "Загрузка информации из текстовых файлов (Клиенты Банка)"
            Case "SPR_VAL_OPR"
                OFD.Filter = "All files (*.*)|*.*|Файлы с информацией о валютных операциях|" & vFileFiltype
                Me.Text = "Загрузка информации из текстовых файлов (Справки о валютных операциях)"
            Case "LOG_IN_OUT"
                OFD.Filter = "All files (*.*)|*.*|Файлы с информацией Журнала регистрации документов валютного контроля|" & vFileFiltype
                Me.Text = "Загрузка информации из текстовых файлов (Журнал регистрации входящих и исходящих документов валютного контроля)"
        End Select
        ' FilterIndex counts from 1, so 2 preselects the named group with *.d;*.txt;*.csv instead
        ' of All files.
        OFD.FilterIndex = 2

        ' The 0409402 integrity option applies only to payment imports, so it is hidden and
        ' disabled for every other kind.
        If VK.TypeCsv = "OPLATA" Then
            chkCheck_F402_Complete.Visible = True
            chkCheck_F402_Complete.Enabled = True
        Else
            chkCheck_F402_Complete.Visible = False
            chkCheck_F402_Complete.Enabled = False
        End If

        ' Both options start unchecked on every load.
        chkDelFile.Checked = False
        chkOKInfo.Checked = False

        SetLabelsBold(Me)
    End Sub

#End Region

#Region " Button "

    ''' <summary>
    ''' The dialog result is not checked: on Cancel, FileName keeps its last value, which is empty
    ''' on first use, and that value is copied into the text box.
    ''' </summary>
    Private Sub BtnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectFile.Click
        'открываем диалоговое окно выбора файла
        OFD.ShowDialog()
        'отображаем в поле полный путь и имя выбранного файла
        TBoxFileName.Text = OFD.FileName
    End Sub

    ''' <summary>
    ''' BtnExit is also the form's CancelButton, so pressing Esc runs this handler too.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        OFD.FileName = ""
        Me.Close()
    End Sub

#End Region

End Class

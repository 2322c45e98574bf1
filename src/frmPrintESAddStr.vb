''' <summary>
''' Dialog for adding or editing one line of an electronic-document stamp: the caller passes an
''' existing font, text and type to edit, or nothing to add, and reads the chosen values back
''' through the properties after the form closes. On load, the type combo is bound to a fixed
''' dictionary of type keys and display names. Picking a type fills the text box with a default or
''' with the bank's name. For the current-date type, the text box previews today's date in the
''' chosen pattern. The font becomes non-Nothing only once the add/change button is pressed, so
''' callers can tell a confirm from a cancel.
''' </summary>
Public Class FrmPrintESAddStr

    Private strFont As Font = Nothing
    Private strText As String = ""
    Private strType As String = ""
    ''' <summary>
    ''' Set only by btnAdd_Click; closing the form any other way leaves it False.
    ''' </summary>
    Private isOK As Boolean = False

    Private dicSTR_TYPE As New Dictionary(Of String, String)

    ''' <summary>
    ''' Returns Nothing unless the user confirmed, even when a font was passed in or picked.
    ''' </summary>
    Public ReadOnly Property FontOfStr As Font
        Get
            If isOK Then
                Return strFont
            Else
                Return Nothing
            End If

        End Get
    End Property

    ''' <summary>
    ''' For CUR_DATE this returns the date pattern, not the rendered date, so the caller gets back a
    ''' value that FindString can reselect on the next edit.
    ''' </summary>
    Public ReadOnly Property TextOfStr As String
        Get
            Dim selType As KeyValuePair(Of String, String) = cmbType.SelectedItem
            If selType.Key = "CUR_DATE" Then
                Return cmbDateFormat.Text
            Else
                Return tbText.Text
            End If
        End Get
    End Property

    Public ReadOnly Property TypeOfStr As String
        Get
            Dim selType As KeyValuePair(Of String, String) = cmbType.SelectedItem
            Return selType.Key
        End Get
    End Property

    Public ReadOnly Property TypeNameOfStr As String
        Get
            Dim selType As KeyValuePair(Of String, String) = cmbType.SelectedItem
            Return selType.Value
        End Get
    End Property

    ''' <summary>
    ''' A Nothing font selects add mode in the Load handler; a font selects edit mode, where _type
    ''' must be a key of dicSTR_TYPE or the lookup there throws.
    ''' </summary>
    Public Sub New(Optional ByVal _font As Font = Nothing, Optional _text As String = "", Optional _type As String = "")
        InitializeComponent()
        Me.strFont = _font
        Me.strText = _text
        Me.strType = _type
    End Sub

    Private Sub FillcmbDateFormat(ByRef cmb As ComboBox)
        cmb.Items.Clear()
        cmb.Items.Add("ДД.ММ.ГГГГ")
        cmb.Items.Add("ДД/ММ/ГГГГ")
        cmb.Items.Add("Д ММММ ГГГГ")
        cmb.Items.Add("ДД ММММ ГГГГ")

    End Sub

    Private Sub FillSTR_TYPE()
        dicSTR_TYPE.Clear()
        dicSTR_TYPE.Add("TEXT", "Произвольный текст")
        dicSTR_TYPE.Add("CUR_DATE", "Текущая дата")
        dicSTR_TYPE.Add("NAMEB_S", "Краткое наименование Банка")
        dicSTR_TYPE.Add("NAMEB_F", "Фирменное наименование Банка")
        dicSTR_TYPE.Add("UPOLNOMB_FIO", "ФИО Уполномоченного лица Банка")
        dicSTR_TYPE.Add("UPOLNOMB_DOL", "Должность Уполномоченного лица Банка")
    End Sub

    Private Sub FrmPrintESAddStr_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        FillSTR_TYPE()
        cmbType.Items.Clear()

        ' A BindingSource over the dictionary gives KeyValuePair items, which is why every handler
        ' casts SelectedItem to KeyValuePair.
        cmbType.DataSource = New BindingSource(dicSTR_TYPE, Nothing)
        cmbType.DisplayMember = "value"
        cmbType.ValueMember = "key"
        FillcmbDateFormat(cmbDateFormat)

        If strFont Is Nothing Then
            Me.Text = "Добавление строки в штамп электронного документа"
            btnAdd.Text = "Добавить"
            ' Going through -1 makes SelectedIndexChanged fire for index 0 even if 0 was already
            ' selected. At -1 the item converts to a pair with no key, so only the reset part of
            ' the handler runs.
            cmbType.SelectedIndex = -1
            cmbType.SelectedIndex = 0

            ' Falls back to the text box's default font so the font dialog has a starting value.
            Me.strFont = Me.tbText.Font

        Else
            Me.Text = "Редактирование строки штампа электронного документа"
            btnAdd.Text = "Изменить"

            ' Selecting the type fires cmbType_SelectedIndexChanged, which overwrites the text
            ' with defaults. The saved text is restored only after this line for that reason.
            cmbType.SelectedIndex = cmbType.FindString(dicSTR_TYPE(strType))

            tbText.Font = strFont
            Dim selType As KeyValuePair(Of String, String) = cmbType.SelectedItem
            If selType.Key = "CUR_DATE" Then
                ' If the saved pattern is not found, the index becomes -1 and the date handler
                ' leaves the text unchanged.
                cmbDateFormat.SelectedIndex = cmbDateFormat.FindString(Me.strText)
            Else
                tbText.Text = Me.strText
            End If

        End If

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        isOK = True
        Me.Close()
    End Sub

    Private Sub btnFont_Click(sender As Object, e As EventArgs) Handles btnFont.Click
        Dim fd As FontDialog = New FontDialog()
        If strFont IsNot Nothing Then fd.Font = strFont
        If fd.ShowDialog() = DialogResult.OK Then
            strFont = fd.Font
            tbText.Font = strFont
        End If

    End Sub

    Private Sub cmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbType.SelectedIndexChanged
        ' Resets the text box to disabled, full width, with no date group, so each case below only
        ' turns on what it needs.
        tbText.Enabled = False
        tbText.Size = New Size(445, 40)
        grbDateFormat.Visible = False
        Dim selType As KeyValuePair(Of String, String) = cmbType.SelectedItem
        Select Case selType.Key
            Case "TEXT"
                tbText.Enabled = True
                tbText.Text = "Введите текст"

            Case "CUR_DATE"
                ' Narrowed so the date-format group box can appear beside it.
                tbText.Size = New Size(219, 40)
                grbDateFormat.Visible = True
                cmbDateFormat.SelectedIndex = -1
                cmbDateFormat.SelectedIndex = 0

            Case "NAMEB_S"
                If BCCAS.Current.Bank.ShortName.Length = 0 Then
                    BCCAS.Message.Information("Укажите сокращенное наименование Банка в приложении ""Администратор пользователей""", "")
                    ' Falls back to TEXT, which re-enters this handler. Exit Sub stops this outer
                    ' call from overwriting what the nested call set.
                    cmbType.SelectedIndex = 0
                    Exit Sub
                End If
                tbText.Text = BCCAS.Current.Bank.ShortName

            Case "NAMEB_F"
                If BCCAS.Current.Bank.TradeName.Length = 0 Then
                    BCCAS.Message.Information("Укажите фирменное наименование Банка в приложении ""Администратор пользователей""", "")
                    cmbType.SelectedIndex = 0

                    Exit Sub
                End If
                tbText.Text = BCCAS.Current.Bank.TradeName

            Case "UPOLNOMB_FIO"
                tbText.Text = "Фамилия И.О."

            Case "UPOLNOMB_DOL"
                tbText.Text = "Должность"

        End Select

    End Sub

    Private Sub cmbDateFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDateFormat.SelectedIndexChanged
        If cmbDateFormat.SelectedIndex > -1 Then
            Dim curDate As DateTime = DateTime.Now
            ' The displayed pattern is turned into a format string by FrmPrintES.GetDateFormat,
            ' then applied to the current time.
            tbText.Text = curDate.ToString(FrmPrintES.GetDateFormat(cmbDateFormat.Text))
        End If

    End Sub
End Class

' Lets the user choose a reporting period (year, month and ten-day "decade"), fill in bank and
' executor details, and produce an electronic message (ES) as an XML file plus an ARJ archive that
' holds it. Each step is recorded in a journal of archive files through stored procedures. The
' constructor fills the period lists and picks a default period from Common.gBaseDate, then asks
' the server for the next free archive number and the stored executor details. The create button
' runs Check, then MakeOS (the server builds the XML and journal record, and the form saves the
' file), then MakeARHOS (archives it and stores its size), then MakeProtocol (writes a text
' report). A failure in MakeOS or MakeARHOS removes the journal record through DeleteARJ_Info.
' MakeOS hands the message file name to MakeARHOS through the OSFileName field, so the two must
' run in that order.
Imports BCCAS
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml.Linq
Imports ClosedXML.Excel
Imports System.Globalization
Imports BCCAS.Security
Imports BCCAS.Message
Imports System.Text

''' <summary>
''' Form for one ES and archive build at a time. The period is always taken from the combo box
''' indexes, and the suggested archive name is recomputed whenever the period or the formation date
''' changes.
''' </summary>
Public Class Frm4498U_ES

    Private ARJFileNames As New List(Of String)
    Private OSFileName As String


    ''' <summary>
    ''' Year, Month and Decade are used directly as SelectedIndex values of the three combo boxes,
    ''' not as calendar values. A negative Year, including the default -1, ignores the other two and
    ''' derives the period from Common.gBaseDate instead.
    ''' </summary>
    Public Sub New(
        Optional ByVal Year As Int16 = -1,
        Optional ByVal Month As Int16 = -1,
        Optional ByVal Decade As Int16 = -1
    )
        InitializeComponent()
        ' Audit users can view and edit the form but cannot start archive creation; every other
        ' button keeps its state.
        If BCCAS.Current.User.IsAUDIT Then
            Me.btnCreateArchive.Enabled = False
        End If

        ' Months are added in calendar order, so SelectedIndex + 1 is the month number sent to the
        ' server and used in file names (index 0 gives 1, index 11 gives 12).
        Me.cmbMonth.Items.Clear()
        Me.cmbMonth.Items.Add("Январь")
        Me.cmbMonth.Items.Add("Февраль")
        Me.cmbMonth.Items.Add("Март")
        Me.cmbMonth.Items.Add("Апрель")
        Me.cmbMonth.Items.Add("Май")
        Me.cmbMonth.Items.Add("Июнь")
        Me.cmbMonth.Items.Add("Июль")
        Me.cmbMonth.Items.Add("Август")
        Me.cmbMonth.Items.Add("Сентябрь")
        Me.cmbMonth.Items.Add("Октябрь")
        Me.cmbMonth.Items.Add("Ноябрь")
        Me.cmbMonth.Items.Add("Декабрь")

        Me.cmbYear.Items.Clear()
        ' The years run from 2018 to the year after the base date, so index 0 is always 2018. For
        ' example, a base date in 2024 gives eight items, 2018 to 2025, and the base year is
        ' always in the list.
        For I As Int16 = 2018 To CShort(Common.gBaseDate.Year + 1)
            Me.cmbYear.Items.Add(CStr(I))
        Next

        ' Index 0 covers days 1 to 10, index 1 days 11 to 20, and index 2 day 21 to the month end.
        ' SelectedIndex + 1 is the decade number passed to the stored procedures.
        Me.cmbDecade.Items.Clear()
        Me.cmbDecade.Items.Add("1  (1   -   10 число месяца)")
        Me.cmbDecade.Items.Add("2  (11  -   20 число месяца)")
        Me.cmbDecade.Items.Add("3  (21  -   последнее число месяца)")

        ' Explicit indexes are applied as given; Month and Decade must be valid indexes for their
        ' lists, or the assignment throws.
        If Year >= 0 Then
            ' задан во входных параметрах
            Me.cmbYear.SelectedIndex = Year
            Me.cmbMonth.SelectedIndex = Month
            Me.cmbDecade.SelectedIndex = Decade
        Else
            ' период по умолчанию
            Me.cmbMonth.SelectedIndex = Common.gBaseDate.Month - 1
            ' FindStringExact locates the base year's text; it is always present because the year
            ' loop above includes it.
            Me.cmbYear.SelectedIndex = Me.cmbYear.FindStringExact(Common.gBaseDate.Year.ToString)

            ' The default decade is the most recent one whose period has ended, with a three-day
            ' delay. Days 1 to 3 map to the previous month's third decade, days 4 to 13 to decade
            ' 1, days 14 to 23 to decade 2, and day 24 onward to decade 3. For example, 12 May
            ' gives May decade 1, and 2 March gives February decade 3.
            Select Case Common.gBaseDate.Day
                Case Is <= 3
                    ' первые 3 дня нового месяца относятся к предыдущей 3-ей декаде
                    If Me.cmbMonth.SelectedIndex > 0 Then
                        Me.cmbMonth.SelectedIndex -= 1
                        Me.cmbDecade.SelectedIndex = 2
                    ElseIf CInt(Me.cmbYear.Text) > 2018 Then
                        ' новый отчётный год
                        Me.cmbYear.SelectedIndex -= 1
                        Me.cmbMonth.SelectedIndex = 11
                        Me.cmbDecade.SelectedIndex = 2
                    Else
                        Me.cmbDecade.SelectedIndex = 0
                    End If
                Case Is <= 13 : Me.cmbDecade.SelectedIndex = 0
                Case Is <= 23 : Me.cmbDecade.SelectedIndex = 1
                Case Else : Me.cmbDecade.SelectedIndex = 2
            End Select
        End If

        ' The formation date starts as the base date in dd.MM.yyyy; SetArchiveFileName and MakeOS
        ' read this text by character position and by that exact format.
        Me.tbDATE_F.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
        ' задание имён архивным файлам
        SetArchiveFileName()

        ' Trailing backslashes and spaces are trimmed so later code can join paths with exactly
        ' one "\". The same trimming is applied after the folder browser dialogs.
        Me.tbArchFolder.Text = Common.gPathToARJ4498U_ES.TrimEnd("\"c, " "c)
        Me.tbESFolder.Text = Common.gPathToES4498U.TrimEnd("\"c, " "c)

        ' Получение служебной информации
        GetServiceInformation()

        ' оформление меток с наименованиями полей ввода жирным шрифтом
        Common.SetLabelsBold(Me)

        ' Enables Enter-to-next-field navigation across all nested controls; it must run after
        ' InitializeComponent has created them.
        AddHandlerKeyDown(Me)
    End Sub


    ''' <summary>
    ''' Recursively walks the whole control tree, attaching Control_KeyDown to every tab-stop
    ''' control that is not a Button. Containers are descended into whether or not they receive the
    ''' handler, so fields inside panels and group boxes are included.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each ctrl As Control In parent.Controls
            If ctrl.TabStop And TypeOf ctrl IsNot Button Then
                AddHandler ctrl.KeyDown, AddressOf Control_KeyDown
            End If
            If ctrl.Controls.Count > 0 Then
                AddHandlerKeyDown(ctrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Enter in a field moves focus to the next tab stop as if Tab were pressed. Setting e.Handled
    ''' stops the control's own Enter processing.
    ''' </summary>
    Public Sub Control_KeyDown(sender As Object, e As KeyEventArgs)
        If TypeOf sender IsNot Button Then
            If e.KeyCode = Keys.Return Then
                e.Handled = True
                ' The arguments mean forward, tab stops only, nested controls included, and wrap
                ' around, so Enter on the last field jumps back to the first.
                SelectNextControl(CType(sender, Control), True, True, True, True)
            End If
        End If
    End Sub

    ' Вычисление доступного порядкового номера формируемого архивного файла
    Private Function GetNextFreeNUM_ARJ() As Integer
        Dim intRetVal As Integer
        ' The month is zero-padded to two digits: index 2 gives "3", which becomes "03", while
        ' index 10 gives "11", which stays as is. The year is sent as the combo text.
        Dim strMonth As String = CStr(IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1)))
        Dim strYear As String = Me.cmbYear.Text.Trim
        Dim intDecade As Integer = Me.cmbDecade.SelectedIndex + 1
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.U4498_ARHOS_DEF_NUM_ARJ", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@YEAR", strYear)
            .AddWithValue("@MONTH", strMonth)
            .AddWithValue("@DECADE", intDecade)
            ' The formation date is parsed from tbDATE_F in the fixed dd.MM.yyyy format.
            .AddWithValue("@DATE_F", BCCAS.Convert.Date.FromString(Me.tbDATE_F.Text, "dd.MM.yyyy"))
        End With
        Dim info As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If info.Status = ExecuteCommandStatus.Done Then
            intRetVal = info.ReturnValue
        Else
            BCCAS.Message.Error("Ошибка при вычислении № п/п архивного файла за день.", info.Error, Me.Text)
            intRetVal = 1
        End If
        Return intRetVal
    End Function

    ' Задание имени архивному файлу
    Private Sub SetArchiveFileName()
        Dim strMonth As String = CStr(IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1)))
        Dim strYear As String = Me.cmbYear.Text.Trim
        Dim intDecade As Integer = Me.cmbDecade.SelectedIndex + 1
        ' The period code is the last two year digits, the two-digit month, a literal "0" and the
        ' decade digit. For example, 2024, month 03, decade 2 gives "240302".
        Dim strPeriod As String = strYear.Substring(2, 2) & strMonth & "0" & intDecade.ToString
        Dim NumARJ As String = "000"
        Dim DateARJ As String = "YYYYMMDD"
        ' tbNUM_F is overwritten with the server's next free number on every call, so a number
        ' typed by hand is replaced whenever the period or the date changes.
        Me.tbNUM_F.Text = GetNextFreeNUM_ARJ().ToString()
        If Me.tbNUM_F.Text.Trim.Length > 0 Then
            ' PadLeft(3) gives three digits for 1 to 999; for example, "7" becomes "007".
            NumARJ = Me.tbNUM_F.Text.Trim.PadLeft(3, "0"c)
        End If
        ' The date goes into the name only when the field holds exactly ten characters. Characters
        ' 6 to 9 are the year, 3 and 4 the month, and 0 and 1 the day; otherwise the placeholder
        ' "YYYYMMDD" stays in the name.
        If Me.tbDATE_F.Text.Trim.Length = 10 Then
            DateARJ = Me.tbDATE_F.Text.Substring(6, 4) & Me.tbDATE_F.Text.Substring(3, 2) & Me.tbDATE_F.Text.Substring(0, 2)
        End If
        ' Slashes in the bank registration number are replaced with underscores because "/" cannot
        ' appear in a Windows file name.
        Me.tbArchName.Text = "ARHOS" & strPeriod & "_" & BCCAS.Current.Bank.REGNB.Replace("/", "_") & "_" & DateARJ & "_" & NumARJ & ".arj"
    End Sub

    ' Получение служебной информации
    Private Sub GetServiceInformation()
        Try
            Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.U4498_ARHOS_DEF_SERVICE_INFORMATION", CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("UID", BCCAS.Current.User.UID)
            End With
            Dim info As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
            If info.Status = ExecuteCommandStatus.Done Then
                ' An empty result makes Rows(0) throw; the empty Catch below leaves any fields not
                ' yet filled as they were, so the form still opens.
                Me.tbNAMEB.Text = info.DT.Rows(0).Item("BANK_NAME").ToString
                Me.tbFIO_F.Text = info.DT.Rows(0).Item("FIO_F").ToString
                Me.tbFIO_I.Text = info.DT.Rows(0).Item("FIO_I").ToString
                Me.tbFIO_O.Text = info.DT.Rows(0).Item("FIO_O").ToString
                Me.tbDOL.Text = info.DT.Rows(0).Item("DOLGNOST").ToString
                Me.tbTEL.Text = info.DT.Rows(0).Item("TELEFON").ToString
                Me.tbEMAIL.Text = info.DT.Rows(0).Item("EMAIL").ToString
            End If
        Catch ex As Exception
            ' всё, что возможно, проинициализируем, а не сложилось - простим
        End Try
    End Sub

    ''' <summary>
    ''' Same name pattern as SetArchiveFileName, but the sequence number comes from the argument
    ''' instead of the server. For example, intPartCur 12 becomes "012", and the date placeholder
    ''' rule is the same.
    ''' </summary>
    Private Function MakeARJFileName(ByVal intPartCur As Integer) As String
        ' номер файла
        Dim strMonth As String = CStr(IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1)))
        Dim strYear As String = Me.cmbYear.Text.Trim
        Dim intDecade As Integer = Me.cmbDecade.SelectedIndex + 1
        Dim strPeriod As String = strYear.Substring(2, 2) & strMonth & "0" & intDecade.ToString

        Dim DateARJ As String = "YYYYMMDD"
        If Me.tbDATE_F.Text.Trim.Length = 10 Then
            DateARJ = Me.tbDATE_F.Text.Substring(6, 4) & Me.tbDATE_F.Text.Substring(3, 2) & Me.tbDATE_F.Text.Substring(0, 2)
        End If

        Dim ARJFileName As String = "ARHOS" & strPeriod & "_" & BCCAS.Current.Bank.REGNB.Replace("/", "_") & "_" & DateARJ & "_" & intPartCur.ToString.Trim.PadLeft(3, "0"c) & ".arj"

        Return ARJFileName
    End Function

    'Проверка кода порядкового номера файла за день, введённого в поле ввода
    Private Sub tbNUM_f_TextChanged(sender As Object, e As EventArgs) Handles tbNUM_F.TextChanged
        ' Filters the sequence number field on every text change so that it only holds what
        ' Common.FiltrInputNumber allows.
        Common.FiltrInputNumber(tbNUM_F)
    End Sub

    'Проверка правильности заполнения поля ввода даты, событие возникает при потере фокуса
    Private Sub tbDATE_F_LostFocus(sender As Object, e As EventArgs) Handles tbDATE_F.LostFocus
        ' The date is normalised first and the name rebuilt afterwards, because both the date part
        ' of the name and the server's next free number depend on the formation date.
        Common.FormatInputDate(tbDATE_F, True)
        SetArchiveFileName()
    End Sub

    'Проверка символов вводимых в поле даты
    Private Sub tbDATE_F_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_F.TextChanged
        Common.FiltrInputDate(tbDATE_F)
    End Sub

    'Событие возникает при нажатии кнопки вызывающей форму календаря
    Private Sub btnMonth_DATE_F_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_F.Click
        ' The calendar opens on the current field text. An empty sDate on return, as after
        ' cancelling, keeps the old text, and the archive name is then recomputed for the date
        ' that was chosen.
        Dim sDate As String = Me.tbDATE_F.Text.Trim
        Dim frm As New FrmMonth(sDate, False)
        frm.ShowDialog()
        Me.tbDATE_F.Text = CStr(IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, Me.tbDATE_F.Text))
        SetArchiveFileName()
    End Sub

    'Проверка правильности заполнения поля ввода даты, событие возникает при потере фокуса
    Private Sub tbDATE_O_LostFocus(sender As Object, e As EventArgs) Handles tbDATE_O.LostFocus
        ' The sending date is not part of the archive name, so, unlike tbDATE_F, no recomputation
        ' follows.
        Common.FormatInputDate(tbDATE_O, True)
    End Sub

    'Проверка символов вводимых в поле даты
    Private Sub tbDATE_O_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_O.TextChanged
        Common.FiltrInputDate(Me.tbDATE_O)
    End Sub

    'Событие возникает при нажатии кнопки вызывающей форму календаря
    Private Sub btnMonth_DATE_O_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_O.Click
        Dim sDate As String = Me.tbDATE_O.Text.Trim
        Dim frm As New FrmMonth(sDate, False)
        frm.ShowDialog()
        ' Same calendar pattern as for the formation date: an empty result keeps the previous
        ' sending date.
        Me.tbDATE_O.Text = CStr(IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, Me.tbDATE_O.Text))
    End Sub

    'Выбор каталога пользователем, для сохранения архивных файлов
    Private Sub BtnFolderBrowser_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowser.Click
        ' One folder dialog, fbd, is shared by both browse buttons; its start path and description
        ' are set again on each use, so neither button sees the other's last choice.
        fbd.SelectedPath = Me.tbArchFolder.Text
        fbd.Description = "Укажите путь к каталогу с архивными файлами."
        If fbd.ShowDialog() = DialogResult.OK Then
            Me.tbArchFolder.Text = fbd.SelectedPath.TrimEnd("\"c, " "c)
        End If
    End Sub

    'Выбор каталога пользователем, для сохранения ЭС
    Private Sub BtnFolderBrowserES_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowserES.Click
        fbd.SelectedPath = Me.tbESFolder.Text
        fbd.Description = "Укажите путь к каталогу для создания ЭС."
        If fbd.ShowDialog() = DialogResult.OK Then
            Me.tbESFolder.Text = fbd.SelectedPath.TrimEnd("\"c, " "c)
        End If
    End Sub

    'Проверка заполнения полей формы
    Private Function Check() As Boolean
        Dim CTRL As Control = Nothing
        Try
            ' CTRL is set before each group of checks, so an exception from a conversion also
            ' highlights the right field. For example, "40000" in the number field makes ToInt16
            ' overflow, and that message is shown for tbNUM_F.
            CTRL = Me.tbNUM_F
            If Me.tbNUM_F.Text.Trim.Length = 0 Then
                CTRL = Me.tbNUM_F
                Throw New Exception("Отсутствует порядковый номер файла за день.")
            End If
            ' Zero and negative sequence numbers are rejected even though the field filter accepts
            ' digits.
            If System.Convert.ToInt16(Me.tbNUM_F.Text) <= 0 Then
                Throw New Exception("Порядковый номер файла за день должен быть больше 0.")
            End If

            CTRL = Me.tbDATE_F
            If Me.tbDATE_F.Text.Trim.Length = 0 Then
                Throw New Exception("Отсутствует дата формирования файла.")
            End If
            ' The formation date may not be later than the application's base date; both sides go
            ' through Common.FormatDateForEqual before comparison.
            If Common.FormatDateForEqual(Me.tbDATE_F.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Throw New Exception("Дата формирования файла не должна превышать текущую дату.")
            End If

            CTRL = Me.tbDATE_O
            If Me.tbDATE_O.Text.Trim.Length = 0 Then
                Throw New Exception("Отсутствует дата отправки файла.")
            End If
            ' The sending date must be the same as or later than the formation date.
            If Common.FormatDateForEqual(Me.tbDATE_F.Text.Trim) > Common.FormatDateForEqual(Me.tbDATE_O.Text.Trim) Then
                Throw New Exception("Дата отправки файла не должна быть ранее даты формирования.")
            End If

            If Me.tbArchName.Text.Trim.Length = 0 Then
                CTRL = Me.tbArchName
                Throw New Exception("Отсутствует имя архивного файла.")
            End If

            CTRL = Me.tbArchFolder
            If Me.tbArchFolder.Text.Trim.Length = 0 Then
                Throw New Exception("Не указан каталог с архивными файлами.")
            End If
            If Not Directory.Exists(Me.tbArchFolder.Text.Trim) Then
                Throw New Exception("Указан некорректный путь к каталогу с архивными файлами.")
            End If
            ' A name for the new archive subfolder is required only while the checkbox is ticked;
            ' chkNewDirectory_CheckedChanged clears it otherwise.
            If Me.chkNewDirectory.Checked AndAlso Me.tbNewDirectory.Text.Trim.Length = 0 Then
                CTRL = Me.tbNewDirectory
                Throw New Exception("Не указано наименование нового каталога с архивными файлами.")
            End If

            CTRL = Me.tbESFolder
            If Me.tbESFolder.Text.Trim.Length = 0 Then
                Throw New Exception("Отсутствует путь к каталогу для формирования ЭС.")
            End If
            ' Only the parent ES folder must exist; the dated subfolder under it is created in
            ' btnCreateArchive_Click.
            If Not Directory.Exists(Me.tbESFolder.Text.Trim) Then
                Throw New Exception("Указан некорректный путь к каталогу для формирования ЭС.")
            End If

            If Me.tbNAMEB.Text.Trim.Length = 0 Then
                CTRL = Me.tbNAMEB
                Throw New Exception("Укажите наименование уполномоченного Банка.")
            End If

            If Me.tbFIO_F.Text.Trim.Length = 0 Then
                CTRL = Me.tbFIO_F
                Throw New Exception("Укажите фамилию исполнителя, сформировавшего ЭС.")
            End If

            If Me.tbFIO_I.Text.Trim.Length = 0 Then
                CTRL = Me.tbFIO_I
                Throw New Exception("Укажите имя исполнителя, сформировавшего ЭС.")
            End If

            If Me.tbDOL.Text.Trim.Length = 0 Then
                CTRL = Me.tbDOL
                Throw New Exception("Укажите должность исполнителя, сформировавшего ЭС.")
            End If

            If Me.tbTEL.Text.Trim.Length = 0 Then
                CTRL = Me.tbTEL
                Throw New Exception("Укажите телефон исполнителя, сформировавшего ЭС.")
            End If

            ' The ES content needs the bank's OKATO code, so a value shorter than two characters
            ' stops the build. The user is pointed to the administrator and to the application
            ' named by BCCAS.Application.GetName.
            If BCCAS.Current.Bank.OKATO.Length < 2 Then
                Throw New Exception(
                    "Отсутствует код ОКАТО в реквизитах текущего уполномоченного Банка (Филиала Банка). " &
                    "Код ОКАТО входит в информацию ЭС." & vbNewLine & vbNewLine &
                    "Обратитесь к администратору АСВКБ, чтобы обновить реквизиты Банка (Филиала Банка) в приложении """ &
                    BCCAS.Application.GetName(BCCAS.ApplicationType.RBD_Manager) &
                    """. Затем повторно выполните вход в данную информационную область Банка (Филиала Банка)."
                )
            End If
        Catch ex As Exception
            ' An exception without a message only selects the field, with no dialog.
            If Not String.IsNullOrEmpty(ex.Message) Then
                BCCAS.Message.Warning(ex.Message, Text)
            End If
            If CTRL IsNot Nothing Then
                ' VK.SelectTextInControl brings the user to the field that failed the check.
                VK.SelectTextInControl(CTRL)
            End If
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' The whole build runs in order: validate, check the protocol folder, create the dated ES
    ''' folder and the archive folder, then MakeOS, MakeARHOS and MakeProtocol. Saved folder paths
    ''' change only after an archive has been produced.
    ''' </summary>
    Private Sub btnCreateArchive_Click(sender As Object, e As EventArgs) Handles btnCreateArchive.Click
        If Check() Then

            ' Проверка наличия каталога для протоколов
            If Common.gPathProtokol.Trim.Length = 0 Then
                BCCAS.Message.Warning(
                    "Не указан путь к каталогу протоколов.",
                    "Заполните рабочие каталоги в настройках приложения.",
                    "Рабочие каталоги")
                Exit Sub
            End If
            If Not Directory.Exists(Common.gPathProtokol) Then
                BCCAS.Message.Warning(
                    "Каталог для протоколов не найден:" & vbCrLf & Common.gPathProtokol,
                    "Проверьте информацию в настройках рабочих каталогов.",
                    "Рабочие каталоги")
                Exit Sub
            End If

            ' The protocol button is hidden so that it reappears only when MakeProtocol succeeds
            ' in this run.
            Me.btnProtocol.Visible = False
            ' ES files go into a subfolder named after today's date, such as 05.03.2024, under the
            ' chosen ES folder; the folder is reused if it already exists.
            Me.tbESCurFolder.Text = Format(DateTime.Now, "dd.MM.yyyy")

            Dim OSPath As String = Me.tbESFolder.Text.TrimEnd("\"c, " "c) + "\" + Me.tbESCurFolder.Text.TrimEnd("\"c, " "c)
            Try
                If Not Directory.Exists(OSPath) Then
                    Directory.CreateDirectory(OSPath)
                End If
            Catch ex As Exception
                BCCAS.Message.Error("Ошибка при создании подкаталога " & OSPath & " для формирования ЭС.", ex, Me.Text)
                Exit Sub
            End Try

            ' The archive folder is the chosen folder, plus the new subfolder name when the
            ' checkbox is ticked.
            Dim ARJPath As String = Me.tbArchFolder.Text.TrimEnd("\"c, " "c)
            If Me.chkNewDirectory.Checked Then
                ARJPath = ARJPath & "\" & Me.tbNewDirectory.Text.TrimEnd("\"c, " "c)
            End If
            Try
                If Not Directory.Exists(ARJPath) Then
                    Directory.CreateDirectory(ARJPath)
                End If
            Catch ex As Exception
                BCCAS.Message.Error("Ошибка при создании подкаталога " & ARJPath & " для формирования архивных файлов.", ex, Me.Text)
                Exit Sub
            End Try

            ' These three values are filled by MakeOS through ByRef parameters and then used by
            ' MakeARHOS, MakeProtocol and the final message.
            Dim ARJ_ID As Integer = 0
            Dim ARJ_NUM As Integer = 0
            Dim ARHOSFileName As String = ""

            ' Формирование ЭС и соответствующего ему архивного файла
            If Not MakeOS(OSPath, ARJPath, ARJ_ID, ARJ_NUM, ARHOSFileName) Then
                If ARJ_ID > 0 Then
                    DeleteARJ_Info(ARJ_ID)
                End If
                Exit Sub
            End If

            ' A failure while archiving also removes the journal record that MakeOS created.
            If Not MakeARHOS(ARJ_ID, ARJPath, ARHOSFileName, OSPath, OSFileName) Then
                DeleteARJ_Info(ARJ_ID)
                Exit Sub
            End If

            ' A protocol failure does not undo the archive; the success message below is still
            ' shown.
            If MakeProtocol(ARJ_ID, ARJ_NUM) Then
                Me.btnProtocol.Visible = True
            End If

            BCCAS.Message.Information("В каталоге" & vbNewLine &
                            ARJPath & vbNewLine &
                            "сформирован архивный файл" & vbNewLine &
                            ARHOSFileName & ".",
                            "Внимание!" & vbNewLine &
                            "Перед отправкой в ТУ Банка России архивный файл необходимо зашифровать с использованием ключа шифрования, " &
                            "применяемого для представления отчетной информации в ТУ Банка России, и снабдить КА уполномоченного банка (филиала уполномоченного банка).",
                            Me.Text)

            ' Задание рабочего атрибута формы
            SetArchiveFileName()

            ' Сохранение рабочего каталога с архивными файлами
            If Common.gPathToARJ4498U_ES <> Me.tbArchFolder.Text Then
                Common.gPathToARJ4498U_ES = Me.tbArchFolder.Text
                VK.SetPath(False, "PathToARJ4498U_ES", Common.gPathToARJ4498U_ES)
            End If

            ' Сохранение рабочего каталога для формирования ЭС
            If Common.gPathToES4498U <> Me.tbESFolder.Text Then
                Common.gPathToES4498U = Me.tbESFolder.Text
                VK.SetPath(False, "PathToES4498U", Common.gPathToES4498U)
            End If

        End If
    End Sub

    ''' <summary>
    ''' The stored procedure returns two result sets for the archive: the first holds one header row
    ''' with period, names, paths and violation counts, and the second holds one row per violation
    ''' included in the archive. Both must have rows, or no protocol is written.
    ''' </summary>
    Private Function MakeProtocol(ByVal ARJ_ID As Integer, ByVal ARJ_NUM As Integer) As Boolean

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.U4498_ARHOS_MAKE_PROTOCOL", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@ARJ_ID", ARJ_ID)
        End With

        Dim info As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If info.Status <> ExecuteCommandStatus.Done Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            BCCAS.Message.Error("Ошибка формирования протокола. Не удалось получить сведения из Журнала регистрации архивных файлов.", info.Error, Me.Text)
            Return False
        End If

        If info.DS.Tables.Count < 2 OrElse info.DS.Tables(0).Rows.Count = 0 OrElse info.DS.Tables(1).Rows.Count = 0 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            BCCAS.Message.Error("Ошибка формирования протокола. Отсутствуют сведения в Журнале регистрации архивных файлов.", info.Error, Me.Text)
            Return False
        End If

        ' The header values come from the first row of info.DT. DirectCast requires the columns to
        ' arrive as Int32 and DateTime exactly.
        Dim row As DataRow = info.DT.Rows(0)
        Dim YEAR As Int32 = DirectCast(row.Item("YEAR"), Int32)
        Dim MONTH As Int32 = DirectCast(row.Item("MONTH"), Int32)
        Dim DECADE As Int32 = DirectCast(row.Item("DECADE"), Int32)
        Dim NUM_ARJ As Int32 = DirectCast(row.Item("NUM_ARJ"), Int32)
        Dim BANK_NAME As String = row.Item("BANK_NAME").ToString
        Dim ARJ_FILEPATH As String = row.Item("ARJ_FILEPATH").ToString
        Dim ARJ_FILENAME As String = row.Item("ARJ_FILENAME").ToString
        Dim ARJ_D_CREATE As DateTime = DirectCast(row.Item("ARJ_D_CREATE"), DateTime)
        Dim OS_PATH As String = row.Item("OS_PATH").ToString
        Dim OS_FILENAME As String = row.Item("OS_FILENAME").ToString
        Dim FIO As String = row.Item("FIO").ToString
        Dim VIOLATION_TOTAL_COUNT As Int32 = DirectCast(row.Item("VIOLATION_TOTAL_COUNT"), Int32)
        Dim VIOLATION_ARH_COUNT As Int32 = DirectCast(row.Item("VIOLATION_ARH_COUNT"), Int32)
        Dim VIOLATION_BEFORE_COUNT As Int32 = DirectCast(row.Item("VIOLATION_BEFORE_COUNT"), Int32)

        ' For example, year 2024, month 3, decade 2 and number 7 give 4498U_20240302_007.txt in
        ' the protocol folder; {2:D2} pads the decade to two digits.
        Dim PROTOCOL_FILE_NAME As String = String.Format(Common.gPathProtokol & "\4498U_{0}{1:D2}{2:D2}_{3:D3}.txt", YEAR, MONTH, DECADE, NUM_ARJ)

        Dim sb As New StringBuilder
        With sb
            .AppendLine("=============================================================")
            .AppendLine("    ПРОТОКОЛ ФОРМИРОВАНИЯ АРХИВНОГО ФАЙЛА С ИНФОРМАЦИЕЙ О    ")
            .AppendLine("    НАРУШЕНИЯХ АКТОВ ВАЛЮТНОГО ЗАКОНОДАТЕЛЬСТВА (4498-У)     ")
            .AppendLine("=============================================================")
            .AppendLine("Файл протокола                    : " + PROTOCOL_FILE_NAME)
            .AppendLine("Путь к каталогу с архивным файлом : " + ARJ_FILEPATH)
            .AppendLine("Путь к каталогу с ЭС              : " + OS_PATH)
            .AppendLine()
            ' The month name comes from the current culture's DateTimeFormatInfo, so month 3
            ' prints as that culture's third month name.
            .AppendLine("Отчетный период                   : " & YEAR & " " & DateTimeFormatInfo.CurrentInfo.GetMonthName(MONTH) & ", декада " & DECADE.ToString())
            ' The quoted dots keep a literal "." as the separator whatever the culture's date
            ' separator is; the same format is used for the dates in the loop below.
            .AppendLine("Дата и время формирования         : " + ARJ_D_CREATE.ToString("dd'.'MM'.'yyyy HH:mm"))
            .AppendLine("Уполномоченный банк               : " + BANK_NAME)
            .AppendLine("Исполнитель                       : " + FIO)
            .AppendLine("Наименование ЭС                   : " + OS_FILENAME)
            .AppendLine("Наименование архивного файла      : " + ARJ_FILENAME)
            .AppendLine()
            .AppendLine("Нарушения в отчетном периоде        ")
            .AppendLine("- всего                           : " & VIOLATION_TOTAL_COUNT)
            .AppendLine("- включено в данный архивный файл : " & VIOLATION_ARH_COUNT)
            .AppendLine("- включено в ранее сформированные : " & VIOLATION_BEFORE_COUNT)
            .AppendLine("                   архивные файлы   ")
            .AppendLine()
            .AppendLine("=====================================================================================================================================================================")
            .AppendLine("Список нарушений актов валютного законодательства, включенных в архивный файл                                                                                        ")
            .AppendLine("=====================================================================================================================================================================")
            .AppendLine("|Номер|      Клиент Банка                                                                                                                                            ")
            .AppendLine("| п\п |——————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————")
            .AppendLine("|     |Источник  |Дата         |Дата      |Код   | Сумма        | Нормативный         |                УК                 |            Контракт (договор)            ")
            .AppendLine("|     |информации|представления|нарушения |валюты| операции     | правовой акт        |———————————————————————————————————|——————————————————————————————————————————")
            .AppendLine("|     |          |документов   |          |      | (нарушения)  |                     |   Дата   | Номер                  |   Дата   | Номер                         ")
            .AppendLine("|     |——————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————")
            .AppendLine("|     |      Предупреждения при включении информации нарушения в ЭС                                                                                                  ")
            .AppendLine("=====================================================================================================================================================================")

            ' Each violation produces the client name indented seven spaces, one fixed-width line
            ' laid out under the column headers above, and any check warnings, followed by a
            ' separator line.
            Dim ROW_NUMBER As Integer = 0
            ' The loop reuses the row variable declared for the header, so after the loop it no
            ' longer refers to the header row.
            For Each row In info.DS.Tables(1).Rows
                Dim NAMER As String = row("NAMER").ToString
                ROW_NUMBER += 1
                ' The running number is right-aligned to four characters and then given a trailing
                ' space; for example, 7 becomes "   7 ".
                Dim ROW_NUMBER_text As String = ROW_NUMBER.ToString.PadLeft(4).PadRight(5)
                ' источник информации
                Dim SPR_TYPE_NAME As String = row.Item("SPR_TYPE_NAME").ToString
                ' The source column is ten characters wide. A nine-character name gets one leading
                ' space; any other gets two and is padded on the right to ten, so names longer
                ' than eight characters widen the line.
                If SPR_TYPE_NAME.Length = 9 Then
                    SPR_TYPE_NAME = " " + SPR_TYPE_NAME
                Else
                    SPR_TYPE_NAME = ("  " + SPR_TYPE_NAME).PadRight(10)
                End If
                ' дата представления
                Dim D_PRED As String = " " & If(row("D_PRED") Is DBNull.Value, "".PadLeft(10), (DirectCast(row("D_PRED"), DateTime).ToString("dd'.'MM'.'yyyy"))) & "  "
                ' дата нарушения
                Dim DATE_VIOLATION As String = (DirectCast(row("DATE_VIOLATION"), DateTime)).ToString("dd'.'MM'.'yyyy")
                ' код валюты (нарушения)
                Dim KOD_VAL As String = " " & row("KOD_VAL").ToString.PadLeft(3) & "  "
                ' сумма нарушения
                Dim SUM_VIOLATION As String = If(row("SUM_VIOLATION") Is DBNull.Value, "", (DirectCast(row("SUM_VIOLATION"), Decimal).ToString("N2")))
                If SUM_VIOLATION.Length < 14 Then
                    SUM_VIOLATION = (SUM_VIOLATION & " ").PadLeft(14)
                End If
                ' нормативный правовой акт
                Dim NPA As String = row("NPA").ToString.PadRight(21)
                ' доп. соглашение (дата)
                Dim D_PS As String = If(row("D_PS") Is DBNull.Value, "".PadLeft(10), (DirectCast(row("D_PS"), DateTime).ToString("dd'.'MM'.'yyyy")))
                ' доп. соглашение (номер)
                Dim N_PS As String = " " + row("N_PS").ToString.PadLeft(22) + " "
                ' контракт (договор) (дата)
                Dim D_KONTR As String = If(row("D_KONTR") Is DBNull.Value, "".PadLeft(10), (DirectCast(row("D_KONTR"), DateTime).ToString("dd'.'MM'.'yyyy")))
                ' контракт (договор) (номер)
                Dim N_KONTR As String = (" " + row("N_KONTR").ToString).PadRight(31)
                ' проверка промежуточного файла ЭС, получившая на сервере при сохранении информации нарушения в ЭС
                Dim OS_CHECK As String = row("CHECK_OS").ToString
                Dim ERRORS As String = ""
                If OS_CHECK <> "" Then
                    Dim Errors1 As List(Of String) = (From e In XDocument.Parse(OS_CHECK).Descendants("ERRORS").Descendants("ERROR")
                                                      Select "       " + e.Value).ToList
                    ERRORS = vbNewLine + vbNewLine + String.Join(vbNewLine, Errors1)
                End If

                .AppendLine("       " + NAMER)
                ' The eleven cells are joined with single spaces, and the leading space lines the
                ' first cell up under the "|" border of the header.
                .AppendFormat(
                " {0} {1} {2} {3} {4} {5} {6} {7} {8} {9} {10}",
                ROW_NUMBER_text,
                SPR_TYPE_NAME,
                D_PRED,
                DATE_VIOLATION,
                KOD_VAL,
                SUM_VIOLATION,
                NPA,
                D_PS,
                N_PS,
                D_KONTR,
                N_KONTR)
                ' ERRORS is empty when the row has no check result, so the row ends right after
                ' its cells.
                .Append(ERRORS)
                .AppendLine()
                .AppendLine("=====================================================================================================================================================================")
            Next
        End With
        Try
            ' The report is written with File.WriteAllText, replacing any earlier protocol with
            ' the same name. Its path is kept in the button's Tag for btnProtocol_Click.
            File.WriteAllText(PROTOCOL_FILE_NAME, sb.ToString)
            Me.btnProtocol.Tag = PROTOCOL_FILE_NAME
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Return True
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            BCCAS.Message.Warning(
                "Не удалось сохранить протокол формирования электронных сообщений с информацией о нарушениях актов валютного законодательства.",
                ex.Message,
                Me.Text)
            Return False
        End Try
    End Function

    'Сохранение архивного файла
    Private Function MakeARHOS(ByVal ARJ_ID As Integer, ByVal ARHOSPath As String, ByVal ARHOSFileName As String, ByVal OSPath As String, ByVal OSFileName As String) As Boolean
        Dim ARHOS As String = Path.Combine(ARHOSPath, ARHOSFileName)
        Dim OS As String = Path.Combine(OSPath, OSFileName)

        ' Очистка каталога от ранее сохранённых файлов, которые относятся к текущему архиву
        For Each filename As String In Directory.GetFiles(ARHOSPath).Where(
            Function(fn)
                Return Path.GetFileName(fn).StartsWith(Path.GetFileNameWithoutExtension(ARHOSFileName) + ".", StringComparison.OrdinalIgnoreCase)
            End Function
        )
            Try
                File.Delete(filename)
            Catch ex As Exception
                ' The message differs only in wording for the main .arj file and for other files,
                ' which are named as a "том". Either way the build stops with False and no archive
                ' is made.
                If Path.GetExtension(filename).ToLower = ".arj" Then
                    BCCAS.Message.Error(
                            "Ошибка при удалении ранее сформированного архивного файла" & vbNewLine &
                            filename & ".",
                            "Архивный файл не сформирован.",
                            ex,
                            "Создание архивного файла")
                Else
                    BCCAS.Message.Error(
                        "Ошибка при удалении ранее сформированного архивного файла" & vbNewLine &
                        filename & vbNewLine &
                        "том" & vbNewLine &
                        Path.GetFileName(filename) & ".",
                        "Архивный файл не сформирован.",
                        ex,
                        "Создание архивного файла")
                End If
                Return False
            End Try
        Next

        'Создание архива
        If Not VK.AddFileToArjArchive(ARHOS, OS, 0) Then
            Return False
        End If

        ' Определение размера архивного файла
        Dim ARJ_FILESIZE As Integer = 0

        Try
            Dim ARHOSInfo As New FileInfo(ARHOS)
            ' Refresh makes sure the size reflects the file the archiver just wrote, not a cached
            ' state.
            ARHOSInfo.Refresh()
            ARJ_FILESIZE = CType(ARHOSInfo.Length, Integer)
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            BCCAS.Message.Error("Ошибка при определении размера архивного файла " & ARHOS & ".", ex, Me.Text)
            Return False
        End Try

        ' Обновление сведений об объеме архивного файла в журнале
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.U4498_ARHOS_UPDATE", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@ARJ_ID", ARJ_ID)
            .AddWithValue("@ARJ_FILESIZE", ARJ_FILESIZE)
        End With
        Dim info As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If info.Status <> ExecuteCommandStatus.Done Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            BCCAS.Message.Error("Ошибка записи атрибутов архивного файла в Журнал регистрации архивных файлов.", info.Error, Me.Text)
            Return False
        End If

        ' Return code 0 is success; code 10 is reported as the archive record not being found, and
        ' any other code is shown with its number.
        Select Case info.ReturnValue
            Case 0
                ' OK
            Case 10
                BCCAS.Message.Error("Ошибка записи атрибутов архивного файла в Журнал регистрации архивных файлов. Сведения об архивном файле не найдены.", Me.Text)
            Case Else
                BCCAS.Message.Error("Необработанный код возврата (U4498_ARHOS_UPDATE): " & info.ReturnValue & ".", Me.Text)
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Asks the server to build the ES for the chosen period and to create the journal record. The
    ''' XML returned is saved into OSPath, and the file's size and write time are then stored back.
    ''' ARJ_ID, ARJ_NUM and ARHOSFileName are returned to the caller, and the OSFileName field is
    ''' set for MakeARHOS.
    ''' </summary>
    Private Function MakeOS(ByVal OSPath As String, ByVal ARHOSPath As String, ByRef ARJ_ID As Integer, ByRef ARJ_NUM As Integer, ByRef ARHOSFileName As String) As Boolean
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' The period is passed in the same form as in GetNextFreeNUM_ARJ, so the server numbers
        ' this archive consistently with the suggested name.
        Dim strMonth As String = CStr(IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1)))
        Dim strYear As String = Me.cmbYear.Text.Trim
        Dim intDecade As Integer = Me.cmbDecade.SelectedIndex + 1
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.U4498_ARHOS_MAKE_ARH_AND_ONE_OS", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@YEAR", strYear)
            .AddWithValue("@MONTH", strMonth)
            .AddWithValue("@DECADE", intDecade)
            .AddWithValue("@DATE_F", BCCAS.Convert.Date.FromString(Me.tbDATE_F.Text, "dd.MM.yyyy"))
            .AddWithValue("@DATE_O", BCCAS.Convert.Date.FromString(Me.tbDATE_O.Text, "dd.MM.yyyy"))
            .AddWithValue("@ARJ_FILEPATH", ARHOSPath)
            .AddWithValue("@OS_PATH", OSPath)
            .AddWithValue("@BANK_NAME", Me.tbNAMEB.Text)
            .AddWithValue("@DOLGNOST", Me.tbDOL.Text)
            .AddWithValue("@FIO_F", Me.tbFIO_F.Text)
            .AddWithValue("@FIO_I", Me.tbFIO_I.Text)
            .AddWithValue("@FIO_O", Me.tbFIO_O.Text)
            .AddWithValue("@TELEFON", Me.tbTEL.Text)
            .AddWithValue("@EMAIL", Me.tbEMAIL.Text)
            .AddWithValue("@UID", BCCAS.Current.User.UID)
            ' The output parameters deliver the new journal id, the sequence number, the archive
            ' and ES file names, and the ES content as XML; they are read only after return code
            ' 0.
            .Add(New SqlParameter("@ARJ_ID", SqlDbType.Int)).Direction = ParameterDirection.Output
            .Add(New SqlParameter("@NUM_ARJ", SqlDbType.Int)).Direction = ParameterDirection.Output
            .Add(New SqlParameter("@ARJ_FILENAME", SqlDbType.VarChar, 255)).Direction = ParameterDirection.Output
            .Add(New SqlParameter("@OS_FILENAME", SqlDbType.VarChar, 255)).Direction = ParameterDirection.Output
            .Add(New SqlParameter("@OS_XML", SqlDbType.Xml)).Direction = ParameterDirection.Output
        End With
        Dim info As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If info.Status <> ExecuteCommandStatus.Done Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            BCCAS.Message.Error("Ошибка при формировании электронного сообщения.", info.Error, Me.Text)
            Return False
        End If
        ' Code 0 is success. Code 10 means no violations for the period or all already sent. Code
        ' 20 is the 999-archives-per-day limit, which matches the three-digit number in the name.
        ' Code 100 is a journal error. Only code 0 sets the ByRef values, so a caller sees ARJ_ID
        ' above zero only after a successful server step.
        Select Case info.ReturnValue
            Case 0
                ARJ_ID = DirectCast(cmd.Parameters("@ARJ_ID").Value, Integer)
                ARJ_NUM = DirectCast(cmd.Parameters("@NUM_ARJ").Value, Integer)
                ARHOSFileName = DirectCast(cmd.Parameters("@ARJ_FILENAME").Value, String)
            Case 10
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                BCCAS.Message.Warning("Нарушения валютного законодательства в данном отчетном периоде отсутствуют или уже были отправлены ранее.", Me.Text)
                Return False
            Case 20
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                BCCAS.Message.Warning(
                    "Превышено число архивных файлов в течение одного дня. Допускается отправка не более 999 файлов в течение дня.",
                    "Перенесите нарушения валютного законодательства в следующий отчетный период или продолжите формирование архивных файлов в другие дни.",
                    Me.Text)
                Return False
            Case 100
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                BCCAS.Message.Error("Ошибка при заполнении сведений в Журнале регистрации архивных файлов.", Me.Text)
                Return False
            Case Else
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                BCCAS.Message.Error("Необработанный код возврата (U4498_ARHOS_MAKE_ARH_AND_ONE_OS): " & info.ReturnValue & ".", Me.Text)
                Return False
        End Select

        ' OSFileName is set here, after code 0, so it is already in place if a later step in this
        ' method fails.
        OSFileName = DirectCast(cmd.Parameters("@OS_FILENAME").Value, String)
        Dim OS_XML As String = DirectCast(cmd.Parameters("@OS_XML").Value, String)

        ' сохранение файла через XDocument
        Dim OSFilePath As String = Path.Combine(OSPath, OSFileName)
        Try
            ' The XML is parsed with its whitespace kept, and the declaration is replaced with
            ' version 1.0 and UTF-8 before saving, so the file's encoding matches its declaration.
            Dim xdoc As XDocument = XDocument.Parse(OS_XML, System.Xml.Linq.LoadOptions.PreserveWhitespace)
            xdoc.Declaration = New XDeclaration("1.0", "utf-8", Nothing)
            xdoc.Save(OSFilePath, System.Xml.Linq.SaveOptions.None)
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            BCCAS.Message.Error("Ошибка при создании файла ЭС на файловой системе.", ex, Me.Text)
            Return False
        End Try

        ' Получение размера и даты последнего обновления файла ЭС
        Dim ARJ_FILESIZE As Integer = 0
        Dim OS_LAST_WRITE_TIME As DateTime

        Try
            Dim OSInfo As New FileInfo(OSFilePath)
            OSInfo.Refresh()
            ARJ_FILESIZE = CType(OSInfo.Length, Integer)
            ' The last write time is read after saving, so the journal gets the timestamp the file
            ' system actually gave the file.
            OS_LAST_WRITE_TIME = OSInfo.LastWriteTime
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            BCCAS.Message.Error("Ошибка при определении атрибутов файла ЭС " & OSFilePath & ".", ex, Me.Text)
            Return False
        End Try

        ' Обновление сведений о файле ЭС
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.U4498_ARHOS_DETAILS_UPDATE", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@ARJ_ID", ARJ_ID)
            .AddWithValue("@OS_FILENAME", OSFileName)
            .AddWithValue("@OS_SIZE", ARJ_FILESIZE)
            .AddWithValue("@OS_D_LAST_WRITE", OS_LAST_WRITE_TIME)
        End With

        info = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If info.Status <> ExecuteCommandStatus.Done Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            BCCAS.Message.Error("Ошибка записи атрибутов файла ЭС в Журнал регистрации архивных файлов.", info.Error, Me.Text)
            Return False
        End If

        ' As in MakeARHOS, code 0 is success, code 10 is reported as the ES record not being
        ' found, and other codes are shown with their number.
        Select Case info.ReturnValue
            Case 0
                'Ok
            Case 10
                BCCAS.Message.Error("Ошибка записи атрибутов файла ЭС в Журнал регистрации архивных файлов. Сведения об ЭС не найдены.", Me.Text)
            Case Else
                BCCAS.Message.Error("Необработанный код возврата (U4498_ARHOS_DETAILS_UPDATE): " & info.ReturnValue & ".", Me.Text)
        End Select

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Return True
    End Function

    'Удаление записи в таблице U4498_ARHOS по коду архивного файла.
    Public Shared Sub DeleteARJ_Info(ByVal intARJ_ID As Integer)
        If intARJ_ID <> 0 Then
            Dim DS As New DataSet
            Try
                Dim dataCommand As New SqlDataAdapter(
                    "EXECUTE U4498_ARHOS_DELETE @BANK_ID         = @P_BANK_ID, " +
                                                 "@ARJ_ID          = @P_ARJ_ID, " +
                                                 "@RC              = 0",
                    gConString)
                dataCommand.SelectCommand.Parameters.AddWithValue("@P_BANK_ID", gBANK_ID)
                dataCommand.SelectCommand.Parameters.AddWithValue("@P_ARJ_ID", intARJ_ID)
                ' The global command timeout applies because this path does not use
                ' BCCAS.Current.Sql.
                dataCommand.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
                dataCommand.Fill(DS)
                Dim RC As Integer = CInt(DS.Tables(0).Rows(0).Item("RC"))
                ' Code 0 is silent. Code 10 means receipts already exist, so the record cannot be
                ' deleted. Code 100 is a delete error. Any other code is not reported.
                Select Case RC
                    Case 0
                    Case 10
                        MsgError(
                            "Невозможно удалить сведения об архивном файле, получены квитанции.",
                            "Сообщение об ошибке"
                            )
                    Case 100
                        MsgError(
                            "Ошибка при удалении заголовка архивного файла в таблице U4498_ARHOS.",
                            "Сообщение об ошибке"
                        )
                End Select
            Catch ex As Exception
                MsgError(
                         "Ошибка при удалении заголовка архивного файла в таблице U4498_ARHOS." + vbCrLf +
                         ex.Message.ToString,
                         "Сообщение об ошибке"
                    )
            Finally
                ' The global connection is closed in every case, including after a failure.
                gConString.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The textbox follows the checkbox. Ticking it with an empty name suggests today's date, such
    ''' as 05.03.2024, and unticking it clears the name, so Check asks for the name only when it is
    ''' used.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(sender As Object, e As EventArgs) Handles chkNewDirectory.CheckedChanged
        Me.tbNewDirectory.Enabled = Me.chkNewDirectory.Checked
        If Me.chkNewDirectory.Checked And Me.tbNewDirectory.Text.Trim.Length = 0 Then
            Me.tbNewDirectory.Text = Format(DateTime.Now, "dd.MM.yyyy")
        End If
        If Not Me.chkNewDirectory.Checked Then
            Me.tbNewDirectory.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The bank name is replaced only when the selection dialog returns OK; the dialog is disposed
    ''' either way.
    ''' </summary>
    Private Sub btnFillNAMEB_Click(sender As Object, e As EventArgs) Handles btnFillNAMEB.Click
        ' Указание наименования Банка из справочника Банков России
        Dim frm As New FrmBankSelectName
        If frm.ShowDialog = DialogResult.OK Then
            Me.tbNAMEB.Text = frm.NameBank
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the period text shown in the clear-log question: month name, year and decade number,
    ''' for example "&lt;month&gt; 2024 2 декада".
    ''' </summary>
    Private Function GetReportPeriodAsText() As String
        Return Me.cmbMonth.Text + " " + Me.cmbYear.Text + " " + (Me.cmbDecade.SelectedIndex + 1).ToString + " декада"
    End Function

    ' Очистка журнала от ранее сформированной информации за отчётный период
    Private Sub btnClearLog_Click(sender As Object, e As EventArgs) Handles btnClearLog.Click
        Dim result = BCCAS.Message.Question(
            "Из журнала будет удалена информация о формировании ЭС и архивных файлов за отчётный период """ & GetReportPeriodAsText() & """." & vbNewLine & vbNewLine &
                       "Если архивный файл уже направлен в ТУ Банка России, то после удаления информации из журнала будет невозможно принять извещения о принятии (об отказе в принятии) архивных файлов и ЭС.",
            "Очистить журнал?",
            "Удаление информации из журнала", False)

        If result = DialogResult.No Then Exit Sub

        ' The period is passed in the same form as in MakeOS, so the delete matches the records
        ' that MakeOS created.
        Dim strMonth As String = CStr(IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1)))
        Dim strYear As String = Me.cmbYear.Text.Trim
        Dim intDecade As Integer = Me.cmbDecade.SelectedIndex + 1
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.U4498_ARHOS_DECADE_DELETE", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@YEAR", strYear)
            .AddWithValue("@MONTH", strMonth)
            .AddWithValue("@DECADE", intDecade)
        End With
        Dim info As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If info.Status = BCCAS.Security.ExecuteCommandStatus.Done Then
            Select Case info.ReturnValue
                Case 0
                    BCCAS.Message.Information("Информация удалена из журнала.", "Удаление информации из журнала")
                    SetArchiveFileName()
                Case 10
                    BCCAS.Message.Information("Невозможно удалить сведения об архивном файле, так как получены извещения о принятии (об отказе в принятии) архивных файлов и ЭС.", "Удаление информации из журнала")
                Case 100
                    BCCAS.Message.Information("Ошибка при удалении сведений об архивном файле.", "Удаление информации из журнала")
                Case Else
                    BCCAS.Message.Information("Необработанный код возврата: " & info.ReturnValue.ToString, "Удаление информации из журнала")
            End Select
        Else
            BCCAS.Message.Error("Ошибка при удалении информации из журнала.", info.Error, "Удаление информации из журнала")
        End If

    End Sub

    ''' <summary>
    ''' The path comes from the Tag set by MakeProtocol. A missing file shows a warning, and a
    ''' viewer failure is reported; neither closes the form.
    ''' </summary>
    Private Sub btnProtocol_Click(sender As Object, e As EventArgs) Handles btnProtocol.Click
        Dim PROTOCOL_FILE_NAME As String = Me.btnProtocol.Tag.ToString
        Try

            If File.Exists(PROTOCOL_FILE_NAME) Then
                ' The protocol is opened with the viewer chosen by VK.ShowByViewerFromReestr,
                ' owned by this form's window handle.
                VK.ShowByViewerFromReestr(PROTOCOL_FILE_NAME, Me.Handle, False)
            Else
                BCCAS.Message.Warning("Файл с протоколом не найден:" & vbNewLine & PROTOCOL_FILE_NAME, Me.Text)
            End If
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка при открытии файла протокола:" & vbNewLine & PROTOCOL_FILE_NAME, ex.Message, Me.Text)
        End Try
    End Sub

    ' Обновление сведений журнала ЭС в части сведений о проверке 
    Private Sub ArchosDetailsUpdate(ARJ_ID As Integer, OS_FILENAME As String, OS_SIZE As Integer, OS_D_LAST_WRITE As Object)
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.U4498_ARHOS_DETAILS_UPDATE", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@ARJ_ID", ARJ_ID)
            .AddWithValue("@OS_FILENAME", OS_FILENAME)
            .AddWithValue("@OS_SIZE", OS_SIZE)
            .AddWithValue("@OS_D_LAST_WRITE", If(OS_D_LAST_WRITE Is Nothing, DBNull.Value, CObj(CDate(OS_D_LAST_WRITE))))
        End With
        Dim info As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If info.Status = BCCAS.Security.ExecuteCommandStatus.Done Then
            Select Case info.ReturnValue
                Case 0
                    'Ok
                Case 10
                    BCCAS.Message.Information("Ошибка при обновлении информации журнала ЭС.", "Обновление информации журнала")
                Case Else
                    BCCAS.Message.Information("Необработанный код возврата: " & info.ReturnValue.ToString, "Обновление информации журнала")
            End Select
        Else
            BCCAS.Message.Error("Ошибка при обновлении информации журнала ЭС.", info.Error, "Обновление информации журнала")
        End If
    End Sub

    Private Sub btnJournal_Click(sender As Object, e As EventArgs) Handles btnJournal.Click
        ' Opens the archive journal form modally; this form waits until the journal is closed.
        Dim frm As New Frm4498U_ARHOS_JOURNAL
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Leaving the year, month or decade combo rebuilds the name and queries the server for a new
    ''' sequence number, so each change of period shows its own next free number.
    ''' </summary>
    Private Sub cmbYear_LostFocus(sender As Object, e As EventArgs) Handles cmbYear.LostFocus
        ' обновление имён архивных файлов в связи с изменением периода 
        SetArchiveFileName()
    End Sub

    Private Sub cmbMonth_LostFocus(sender As Object, e As EventArgs) Handles cmbMonth.LostFocus
        ' обновление имён архивных файлов в связи с изменением периода 
        SetArchiveFileName()
    End Sub

    Private Sub cmbDecade_LostFocus(sender As Object, e As EventArgs) Handles cmbDecade.LostFocus
        ' обновление имён архивных файлов в связи с изменением периода 
        SetArchiveFileName()
    End Sub


End Class

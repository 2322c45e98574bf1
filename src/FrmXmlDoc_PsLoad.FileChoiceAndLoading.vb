' Lets the user pick one or more XML files of ВБК electronic documents, lists them in the tableVBK
' grid, and loads either a single record or the chosen rows into the system. FillVBK refills the
' grid after a file choice and after a batch, and SetFilter can hide rows already in the database.
' LoadOne takes the first row of DT and sends it to the SQL reader or to a reader chosen by
' REP_TYPE. LoadMulti runs Check first, locks the form, and loads each chosen row with the same
' dispatch. It then writes a text protocol, opens it and reports the totals. IsClosing is read
' inside that loop, so the loop can stop while Application.DoEvents lets other window events run.
Imports System.Text
Imports System.IO
Imports BCCAS
Imports BCCAS.Data

Partial Public Class FrmXmlDoc_PsLoad
    Inherits System.Windows.Forms.Form

#Region " Переменные класса "
    '
    Public LastLoadXML_VBK_ID As Integer = 0
    '
    Private IsClosing As Boolean = False
#End Region

#Region " Настройки Таблиц "
    '
    Private Sub SetFilter()
        '
        If tableVBK.DataSource Is Nothing Then Exit Sub
        '
        If cbRemoveAlreadyInDB.Checked Then
            ' Keeps only rows with ALREADY_LOAD 0; elsewhere 1 means preloaded but not accepted
            ' and 2 means accepted for servicing.
            tableVBK.SetFilter("ALREADY_LOAD = 0")
        Else
            ' An empty filter expression shows every row again.
            tableVBK.SetFilter("")
        End If
        '
    End Sub
#End Region

#Region " Выбор файла(ов) ВБК "
    ''' <summary>
    ''' FillVBK runs only when the dialog returns OK, so cancelling keeps the current list and its
    ''' choices.
    ''' </summary>
    Private Sub linkChooseVBK_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkChooseVBK.LinkClicked
        '
        Me.fileDialog.Title = "Выберите один или несколько XML файлов электронного документа ВБК."
        '
        If Me.fileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FillVBK()
        End If
    End Sub
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmXML_VBK_LOAD_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Moves the form 100 px left and 150 px up from where it was first placed, for example
        ' from (400,300) to (300,150), but not past the left and top of the screen's working area.
        Dim loc As New Point(CType(Me.Location, Size))
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(Math.Max(loc.X - 100, Screen.GetWorkingArea(Me).Left), Math.Max(loc.Y - 150, Screen.GetWorkingArea(Me).Top))
    End Sub

    ''' <summary>
    ''' Works on row 0 of DT, so DT must hold at least one row. The order is: reject an invalid UNK,
    ''' confirm a reload for rows already in the system, read the document, then report success.
    ''' Returns True only when the chosen reader returns True.
    ''' </summary>
    Private Function LoadOne(ByVal loadBySQL As Boolean) As Boolean
        '
        Dim IsUNK_correct As Boolean = CBool(Me.DT.Rows(0).Item("UNK_CORRECT"))
        Dim AlreadyLoad As Integer = Me.DT.Rows(0).Item("ALREADY_LOAD")
        Dim repType As String = Me.DT.Rows(0).Item("REP_TYPE").ToString
        Dim UNK As String = Me.DT.Rows(0).Item("UNK").ToString
        ' A DBNull XDOC is turned into Nothing and passed on to the reader unchanged.
        Dim xDoc As XDocument = If(IsDBNull(Me.DT.Rows(0).Item("XDOC")), Nothing, Me.DT.Rows(0).Item("XDOC"))
        Dim fName As String = Me.DT.Rows(0).Item("FILE_NAME").ToString
        ' A missing FILE_SIZE is passed to the readers as -1.
        Dim fSize As Integer = If(IsDBNull(Me.DT.Rows(0).Item("FILE_SIZE")), -1, CInt(Me.DT.Rows(0).Item("FILE_SIZE")))

        '
        If Not IsUNK_correct Then
            Message.Warning("Недопустимое значение номера УК в электронном документе (элемент <Pasport>): " & UNK & ".", Me.Text)
            Return False
        End If
        '
        '
        Select Case AlreadyLoad
            ' Only ALREADY_LOAD values 1 and 2 ask for confirmation; 0 or any other value goes
            ' straight on to loading.
            Case 1
                If Message.Question("Данный контракт (кредитный договор) уже предварительно загружен в систему, однако не принят на обслуживание.", "Продолжить предварительную загрузку ВБК?", Me.Text, False) = DialogResult.No Then
                    Return False
                End If
            Case 2
                If Message.Question("Данный контракт (кредитный договор) уже был принят на обслуживание.", "Продолжить предварительную загрузку ВБК?", Me.Text, False) = DialogResult.No Then
                    Return False
                End If
        End Select
        '
        '
        Dim dtStart As Date = Date.Now
        Dim IsDone As Boolean
        '
        If loadBySQL Then
            ' The SQL path gets repType as an argument and skips the Select Case below, so no type
            ' is rejected in this method on that path. LoadOne passes True where LoadMulti passes
            ' False in the same argument position.
            IsDone = Read_XmlDoc_By_SQL(xDoc, repType, fName, fSize, 0, True, "")
            '
        Else
            '
            Select Case repType
                ' Types ei7 to ei4 go to the Contract_181 reader and kr6 to kr4 to the Credit_181
                ' reader; ei3 and kr3 use the readers without the suffix.
                Case "vbk_ei7", "vbk_ei6", "vbk_ei5", "vbk_ei4"
                    IsDone = Read_XmlDoc_Contract_181(xDoc, fName, fSize, 0, True, "")
                    '
                Case "vbk_kr6", "vbk_kr5", "vbk_kr4"
                    IsDone = Read_XmlDoc_Credit_181(xDoc, fName, fSize, 0, True, "")
                    '
                Case "vbk_ei3"
                    IsDone = Read_XmlDoc_Contract(xDoc, fName, fSize, 0, True, "")
                    '
                Case "vbk_kr3"
                    IsDone = Read_XmlDoc_Credit(xDoc, fName, fSize, 0, True, "")
                    '
                Case "ps_ei3", "ps_kr3"
                    ' Passport-of-deal types are known values but are refused here, because they
                    ' are not ВБК data.
                    Message.Warning("XML-документ не содержит сведения ВБК (указан документ Паспорта сделки).", Me.Text)
                    IsDone = False
                    '
                Case Else
                    Message.Warning(String.Format("Неизвестное значение типа ВБК «{0}» (элемент <RepType>).", repType), Me.Text)
                    IsDone = False
                    '
            End Select
            '
            '
        End If
        '
        '
        If IsDone Then
            ' Only success is announced here; failure messages come from the branches above or
            ' from the readers themselves.
            Message.Information("Предварительная загрузка ВБК успешно выполнена.", Me.Text)
        End If
        '
        Return IsDone
        '
    End Function

#Region " Отключение/Включение формы на время сохранения "
    ''' <summary>
    ''' SetFormDisabled and SetFormEnabled toggle the same six controls. LoadMulti wraps the batch
    ''' in them, so clicks passed through by DoEvents cannot change the selection or start a second
    ''' load.
    ''' </summary>
    Private Sub SetFormDisabled()
        linkChooseVBK.Enabled = False
        cbRemoveAlreadyInDB.Enabled = False
        tableVBK.Enabled = False
        '
        btnLoad.Enabled = False
        btnAccept.Enabled = False
        btnCancel.Enabled = False
    End Sub
    '
    Private Sub SetFormEnabled()
        linkChooseVBK.Enabled = True
        cbRemoveAlreadyInDB.Enabled = True
        tableVBK.Enabled = True
        '
        btnLoad.Enabled = True
        btnAccept.Enabled = True
        btnCancel.Enabled = True
        '
    End Sub
#End Region

#Region " Проверки  "

    ''' <summary>
    ''' Hard stops, such as no row chosen or incomplete acceptance fields, warn and return False.
    ''' Softer problems across the chosen rows are gathered into a single question that the user may
    ''' override.
    ''' </summary>
    Private Function Check() As Boolean
        '
        Dim ChosenRows As List(Of DataGridViewRow) = Me.tableVBK.ChosenRows
        '
        If ChosenRows.Count = 0 Then
            Message.Warning("В списке не выбран ни один электронный документ ВБК для загрузки.", Me.Text)
            Return False
        End If
        '
        Dim typeErrors As New List(Of String)
        '
        If ChosenRows.Any(Function(row) row.Cells("ALL_ERRORS").Value <> "") Then
            typeErrors.Add("содержат критические ошибки и не могут быть загружены в систему")
        End If
        '
        If ChosenRows.Any(Function(row) CInt(row.Cells("ALREADY_LOAD").Value) = 2) Then
            typeErrors.Add("загружены и приняты на обслуживание")
        ElseIf ChosenRows.Any(Function(row) CInt(row.Cells("ALREADY_LOAD").Value) = 1) Then
            typeErrors.Add("загружены в систему, но не приняты на обслуживание")
        End If
        '
        If ChosenRows.Any(Function(row) row.Cells("XSD_ERRORS").Value <> "") Then
            typeErrors.Add("не соответствуют требованиям форматов и структуры")
        End If
        '
        If typeErrors.Count > 0 Then
            ' With one problem the text follows "которые" directly. With two or more it becomes a
            ' colon and a line break, then each item prefixed by "- ", with items separated by ";"
            ' and a line break.
            Dim typeErrorsString As String = If(typeErrors.Count = 1, typeErrors(0), ":" & vbNewLine & "- " & String.Join(";" & vbNewLine & "- ", typeErrors))
            '
            If Message.Question("Среди выбранных файлов есть ВБК, которые " & typeErrorsString & ".", "Продолжить выполнение операции?", Me.Text, False) = DialogResult.No Then
                Return False
            End If
        End If
        '
        'проверки для Paccept
        If Me.cbAcceptVBK.Checked Then
            If Me.tbD_OFORM_PEREVOD.Text.Trim.Length = 0 Then
                Message.Warning("Укажите дату принятия контрактов (кредитных договоров) на обслуживание.", Me.Text)
                SelectTextInControl(Me.tbD_OFORM_PEREVOD)
                Return False
            End If
            '
            If Me.tbKBDate1.Text.Trim.Length <> 0 And Me.cmbKBPr1.SelectedIndex = 0 Then
                Message.Warning("Укажите способ представления резидентами документов для принятия контрактов (кредитных договоров) на обслуживание.", Me.Text)
                SelectTextInControl(Me.cmbKBPr1)
                Return False
            End If
            '
            If Me.tbKBDate1.Text.Trim.Length = 0 And Me.cmbKBPr1.SelectedIndex >= 1 Then
                Message.Warning("Укажите дату представления резидентами документов для принятия контрактов (кредитных договоров) на обслуживание.", Me.Text)
                SelectTextInControl(Me.tbKBDate1)
                Return False
            End If
            '
            If FormatDateForEqual(Me.tbKBDate1.Text) > FormatDateForEqual(Me.tbD_OFORM_PEREVOD.Text) Then
                Message.Warning("Дата представления резидентами документов превышает дату принятия контрактов (кредитных договоров) на обслуживание.", Me.Text)
                SelectTextInControl(Me.tbKBDate1)
                Return False
            End If
        End If
        'нет ли случайно предупреждения?
        If Not Me.cbAcceptVBK.Checked Then
            ' The reminder appears only for more than five rows: choosing 5 skips it and choosing
            ' 6 shows it.
            If ChosenRows.Count > 5 Then
                If Message.Question("Вы выбрали только предварительную загрузку ВБК без приема на обслуживание. В этом случае каждый загруженный контракт (кредитных договор) необходимо будет принять на обслуживание отдельно.", "Продолжить выполнение операции?", Me.Text, False) = DialogResult.No Then
                    Return False
                End If
            End If
        End If
        '
        Return True
    End Function
#End Region

    ''' <summary>
    ''' Returns False if Check fails or the form starts closing mid-batch. Otherwise it returns True
    ''' even when some files were rejected; the per-file outcome goes to the protocol and the final
    ''' message.
    ''' </summary>
    Private Function LoadMulti(ByVal loadBySQL As Boolean) As Boolean
        '
        If Not Check() Then Return False
        '
        Dim dtStart As Date = Date.Now

        Dim ChosenRows As List(Of DataGridViewRow) = Me.tableVBK.ChosenRows
        '
        Call Me.SetFormDisabled()
        Me.Cursor = Cursors.WaitCursor
        '
        Me.txtStatus.Tag = Me.txtStatus.Text
        Me.txtStatus.Text = ""
        ' Lets the disabled controls, wait cursor and cleared status repaint before the long loop
        ' starts.
        Application.DoEvents()

        'создаем протокол предварительной загрузки ВБК  
        Dim FilePath As String = gPathProtokol & "\Протокол загрузки ВБК " & Format(Date.Now, "yyyy.MM.dd HH-mm-ss") & ".txt"
        Dim protokol As New StringBuilder
        '
        With protokol
            .AppendLine("---------------------------------------------------------------------------------------------------------------------------------------")
            .AppendLine("                                      Протокол предварительной загрузки электронных документов ВБК")
            .AppendLine("---------------------------------------------------------------------------------------------------------------------------------------")
            .AppendLine()
            .AppendLine("Файл протокола        : " & FilePath)
            .AppendLine("Дата и время          : " & Date.Now.ToString("dd.MM.yyyy HH:mm:ss"))
            .AppendLine("Пользователь          : " & Current.User.Name & " (" & Current.User.Login & ")")
            ' The directory is taken from the first chosen row only; Check has already ensured at
            ' least one row exists.
            .AppendLine("Путь к каталогу с ВБК : " & Path.GetDirectoryName(ChosenRows(0).Cells("FILE_PATH").Value))
            .AppendLine()
            .AppendLine("ВБК должны:")
            .AppendLine("- Загружаться незашифрованными и без КА;")
            .AppendLine("- Соответствовать требованиям форматов и структуры Банка России.")
            .AppendLine()
            ' {GOOD} and {TOTAL} are placeholders filled in by StringBuilder.Replace after the
            ' loop, once the counts are known.
            .AppendLine("Успешно загружено {GOOD} из {TOTAL} ВБК:")
            .AppendLine("=======================================================================================================================================")
            .AppendLine("| Номер |             Имя XML-файла             | ВБК загружена |                          Сообщения об ошибках                       |")
            .AppendLine("=======================================================================================================================================")
        End With
        '
        Dim total As Integer = 0
        Dim good As Integer = 0
        For Each row As DataGridViewRow In ChosenRows
            '
            total += 1
            Me.txtStatus.Text = "Идет загрузка " & total & " из " & ChosenRows.Count & " файлов ..."
            '
            If Me.IsClosing Then
                Return False
            End If
            Application.DoEvents()
            '
            Dim repType As String = row.Cells("REP_TYPE").Value.ToString
            Dim xDoc As XDocument = If(IsDBNull(row.Cells("XDOC").Value), Nothing, row.Cells("XDOC").Value)
            Dim fName As String = row.Cells("FILE_NAME").Value.ToString
            Dim fSize As Integer = If(IsDBNull(row.Cells("FILE_SIZE").Value), -1, CInt(row.Cells("FILE_SIZE").Value))
            '
            Dim ErrorsText As String = row.Cells("ALL_ERRORS").Value.ToString
            ' ALL_ERRORS is split into separate lines and empty lines are dropped. A row with any
            ' error line is not sent to a reader and is recorded as rejected.
            Dim ListErrors As List(Of String) = ErrorsText.Split(New String() {vbNewLine}, StringSplitOptions.RemoveEmptyEntries).ToList
            '
            Dim RowNum As String = total.ToString.PadLeft(6).PadRight(7)
            Dim IsDone As Boolean = False
            Dim ErrorText As String = ""
            Dim XmlDocID As Integer
            '
            If ListErrors.Count = 0 Then
                If loadBySQL Then
                    IsDone = Read_XmlDoc_By_SQL(xDoc, repType, fName, fSize, XmlDocID, False, ErrorText)
                Else
                    '
                    Select Case repType
                        Case "vbk_ei7", "vbk_ei6", "vbk_ei5", "vbk_ei4"
                            IsDone = Read_XmlDoc_Contract_181(xDoc, fName, fSize, XmlDocID, False, ErrorText)
                            '
                        Case "vbk_kr6", "vbk_kr5", "vbk_kr4"
                            IsDone = Read_XmlDoc_Credit_181(xDoc, fName, fSize, XmlDocID, False, ErrorText)
                            '
                        Case "vbk_ei3"
                            IsDone = Read_XmlDoc_Contract(xDoc, fName, fSize, XmlDocID, False, ErrorText)
                            '
                        Case "vbk_kr3"
                            IsDone = Read_XmlDoc_Credit(xDoc, fName, fSize, XmlDocID, False, ErrorText)
                            '
                        Case Else
                            IsDone = False
                            '
                    End Select
                    '
                End If
                '
                If IsDone Then
                    good += 1
                    ' Successfully loaded rows are unchosen, so running the load again does not
                    ' resend them.
                    Me.tableVBK.ChooseRow(row.Index, False) 'снять выбор
                Else
                    ListErrors.Add(ErrorText)
                End If
            End If
            '
            '
            If IsDone Then
                ' The file name is left-aligned in 39 characters, and the empty error column is
                ' padded to 67 characters to keep the right border aligned.
                protokol.AppendFormat("|{0}|{1,-39}|      {2}      | {3} |" & vbNewLine, RowNum, fName, "да ", "".PadLeft(67))
            Else
                ' GetErrorsForProtokol returns one list of wrapped lines per error, each at most
                ' 65 characters wide. The first line of the first error carries the row number,
                ' file name and "нет". Later lines blank those columns. "- " starts each error and
                ' two spaces mark its continuation lines.
                Dim errs As List(Of List(Of String)) = FrmXmlDoc_1216_ARJ.GetErrorsForProtokol(ListErrors, 65)
                For i As Integer = 0 To errs.Count - 1
                    For j As Integer = 0 To errs(i).Count - 1
                        Dim first As String = If(j = 0, "- ", "  ")
                        If i = 0 And j = 0 Then
                            protokol.AppendFormat("|{0}|{1,-39}|      {2}      | {3} |" & vbNewLine, RowNum, fName, "нет", first & errs(0)(0))
                        Else
                            protokol.AppendFormat("|{0}|{1,-39}|      {2}      | {3} |" & vbNewLine, "".PadLeft(RowNum.Length), "".PadLeft(fName.Length), "   ", first & errs(i)(j))
                        End If
                    Next
                Next
            End If
            '
        Next
        '
        Me.txtStatus.Text &= " " & Date.Now.ToString
        protokol.Replace("{GOOD}", good.ToString)
        protokol.Replace("{TOTAL}", total.ToString)
        '
        With protokol
            .AppendLine("=======================================================================================================================================")
            .AppendLine()
            .AppendLine("Всего файлов ВБК : " & total)
            .AppendLine("       загружено : " & good)
            .AppendLine("       отклонено : " & (total - good))
        End With
        '
        Call Me.SetFormEnabled()
        Me.Cursor = Cursors.Default
        '
        'обновить коллекцию
        FillVBK()
        '
        Try
            ' TrimEnd drops the trailing line break. A failure either to write or to open the file
            ' is reported, and the summary message below is still shown afterwards.
            File.WriteAllText(FilePath, protokol.ToString.TrimEnd, Encoding.UTF8)
            ShowByViewerFromReestr(FilePath, Me.Handle, False)
        Catch ex As Exception
            Message.Error("Ошибка записи в файл протокола " & FilePath & ".", ex, Me.Text)
        End Try
        '
        Message.Information("Всего выбрано файлов ВБК для загрузки : " & total, "Загружено : " & good & vbNewLine & "Отклонено : " & (total - good) & vbNewLine & vbNewLine & "Путь к файлу протокола :" & vbNewLine & FilePath, Me.Text)
        '
        Return True
    End Function

End Class

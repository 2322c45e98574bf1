' Fills a Word notification from a template and manages the folders that hold the template and the
' generated letters. Set_STAT_Table runs a stored procedure for one resident's grid row, keeps the
' result in DT_STAT, and writes each result row into the first table of the given Word file by
' matching the bracketed placeholder names in that table's last row. Set_Find_Replace_StuctArray
' loads aStructReplWord with pairs of placeholder and value for the bank and client fields. The
' template and letter path boxes pass valid folders to VK.SetPath and keep Common.gPathTemplate
' and Common.gPathLetters, which are blanked while a path is invalid. The template buttons are
' enabled only after a valid folder holds the template file.
Partial Public Class FrmUVED_ALL_STAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True once every DT_STAT row is written and the placeholder row is removed. It
    ''' returns False, after showing an error, if the file cannot be opened or any later step
    ''' throws. The Finally block runs on every path, including the early return after an open
    ''' failure, so Word is always told to quit.
    ''' </summary>
    Private Function Set_STAT_Table(strFileName As String, RowIndex As Integer) As Boolean

        Dim WordApp As Object = Nothing
        Dim WordDoc As Object = Nothing

        Try

            ' The formatted cell text goes into the EXECUTE string as is, without quotes.
            Dim strRESIDENT_ID As String = GridDoc.Rows(RowIndex).Cells("RESIDENT_ID").FormattedValue.ToString.Trim

            ' These hold the literal text NULL, so an empty filter reaches the procedure as SQL
            ' NULL and not as an empty string.
            Dim strD_LOAD_BEG As String = "NULL"
            Dim strD_LOAD_END As String = "NULL"
            Dim strSTATUS_UVED As String = "NULL"
            Dim strFLAG_STAT_VBK As String = "NULL"
            Dim strFLAG_STAT_SPD As String = "NULL"

            If Me.txtD_LOAD_BEG.Text.Trim.Length > 0 Then
                ' Only non-blank date text is converted, so a blank box leaves the parameter as
                ' NULL.
                strD_LOAD_BEG = Common.FormatDateForSQL(Me.txtD_LOAD_BEG.Text.Trim())
            End If

            If Me.txtD_LOAD_END.Text.Trim.Length > 0 Then
                strD_LOAD_END = Common.FormatDateForSQL(Me.txtD_LOAD_END.Text.Trim())
            End If

            ' Статус сообщения в ВБК 
            strSTATUS_UVED = "0" ' Все сообщения
            ' Only indexes 1 and 2 change the value. Index 0, or -1 when nothing is selected,
            ' keeps "0".
            Select Case Me.CmbStatusUved.SelectedIndex
                Case 1
                    strSTATUS_UVED = "1" ' С положительным результатом обработки
                Case 2
                    strSTATUS_UVED = "2" ' С отрицательным результатом обработки
            End Select

            ' Наличие случая отправки в ВБК
            If Me.chkSTATinVBK.Checked = True Then
                ' An unchecked box sends NULL, not 0.
                strFLAG_STAT_VBK = "1"
            End If

            ' Наличие представления СПД в банк
            If Me.chkSTATnoSPD.Checked = True Then
                strFLAG_STAT_SPD = "1"
            End If

            ' The report name is upper-cased and its single quotes are doubled before it is
            ' wrapped in quotes, so it forms one T-SQL string literal. For example, o'k becomes
            ' 'O''K'. A blank name is sent as NULL.
            Dim sSQLStr = "EXECUTE [dbo].[STAT_ARJ_FTS_DETAILS_SELECT_UVED_ALL_STAT_FOR_RESIDENT] " _
                & " @BANK_ID          = " & Common.gBANK_ID.ToString _
                & ",  @RESIDENT_ID      = " & strRESIDENT_ID _
                & ",  @D_LOAD_BEG       = " & strD_LOAD_BEG _
                & ",  @D_LOAD_END       = " & strD_LOAD_END _
                & ",  @STATUS_UVED      = " & strSTATUS_UVED _
                & ",  @FLAG_STAT_VBK    = " & strFLAG_STAT_VBK _
                & ",  @FLAG_STAT_SPD    = " & strFLAG_STAT_SPD _
                & ",  @PR_REZ           = " & PR_REZ _
                & ",  @PR_NOTREZ        = " & PR_NOTREZ _
                & ",  @TYPE_B           = " & TYPE_B _
                & ",  @TYPE_F           = " & TYPE_F _
                & ",  @TYPE_I           = " & TYPE_I _
                & ",  @TYPE_P           = " & TYPE_P _
                & ",  @TYPE_U           = " & TYPE_U _
                & ",  @UID              = " & BCCAS.Current.User.UID.ToString _
                & ",  @REPORT_NAME      = " & IIf(Me.NameReport.Trim.Length = 0, "NULL", "'" & Replace(Me.NameReport.Trim.ToUpper, "'", "''") & "'")

            ' Fill opens the connection itself when it is closed and closes it again, so no
            ' explicit Open or Close is needed here.
            Dim cmd As New SqlClient.SqlDataAdapter(sSQLStr, Common.gConString)
            cmd.SelectCommand.CommandTimeout = Common.gCommandTimeout

            ' DT_STAT is replaced on every call, so it holds only the rows for the last resident
            ' processed.
            DT_STAT = New DataTable
            cmd.Fill(DT_STAT)

            ' Список объявленных идентификаторов в шаблоне уведомлений
            Dim aNameVar As New ArrayList
            ' The order of this list must match the order of the values added to aValueVar below,
            ' because a placeholder is looked up by its index in this list. The names are
            ' upper-cased so that matching against the template ignores case.
            aNameVar.Add("[номер СФ]".ToUpper)
            aNameVar.Add("[номер УК]".ToUpper)
            aNameVar.Add("[код валюты цены]".ToUpper)
            aNameVar.Add("[общая стоимость товаров]".ToUpper)
            aNameVar.Add("[месяц и год отгрузки или получения]".ToUpper)
            aNameVar.Add("[код страны назначения товаров]".ToUpper)
            aNameVar.Add("[код страны отправления товаров]".ToUpper)
            aNameVar.Add("[дата загрузки СФ]".ToUpper)
            aNameVar.Add("[результат загрузки СФ]".ToUpper)
            aNameVar.Add("[дата представления СПД в банк]".ToUpper)

            '=================================================================
            ' Открываем новую книгу
            WordApp = CreateObject("Word.Application")
            ' The third argument of Documents.Open is ReadOnly, so False opens the file for
            ' editing and lets the Finally block save it.
            Try
                WordDoc = WordApp.Documents.Open(strFileName.Trim, , False)
            Catch ex As Exception
                Common.MsgError("Ошибка открытия файла: " & strFileName.Trim() & vbNewLine & vbNewLine & ex.ToString, _
                    "Сообщение об ошибке")
                Return (False)
            End Try

            ' intRowCount is taken before any rows are added, so it points at the table's last
            ' row, which holds the placeholders. For example, a header row plus a placeholder row
            ' gives 2. The first result row then goes to row 3, the second to row 4, and deleting
            ' row 2 later moves them up.
            Dim obTable As Object = WordDoc.Tables(1)
            Dim intRowCount As Integer = obTable.Rows.Count()
            ' intk counts the rows appended so far, so intRowCount + intk addresses the newest
            ' row.
            Dim intk As Integer = 0

            Dim dt = DateTime.Now()

            Dim i, j As Integer

            For i = 0 To DT_STAT.Rows.Count - 1

                ' A new value list is built for each result row, with its positions lined up with
                ' aNameVar.
                Dim aValueVar As New ArrayList
                aValueVar.Add(DT_STAT.Rows(i).Item("REGNUM"))               ' номер СФ
                aValueVar.Add(DT_STAT.Rows(i).Item("N_PC"))                 ' номер УК
                aValueVar.Add(DT_STAT.Rows(i).Item("G07_KOD"))              ' код валюты цены
                aValueVar.Add(DT_STAT.Rows(i).Item("G07_STOIM"))            ' общая стоимость товаров
                aValueVar.Add(DT_STAT.Rows(i).Item("DATE_O"))               ' месяц и год отгрузки или получения
                ' A DBNull country code becomes an empty string, so the cell is written blank.
                If IsDBNull(DT_STAT.Rows(i).Item("G06_KOD")) = True Then
                    aValueVar.Add(String.Empty)
                Else
                    aValueVar.Add(DT_STAT.Rows(i).Item("G06_KOD"))          ' код страны назначения товаров
                End If
                If IsDBNull(DT_STAT.Rows(i).Item("G08_KOD")) = True Then
                    aValueVar.Add(String.Empty)
                Else
                    aValueVar.Add(DT_STAT.Rows(i).Item("G08_KOD"))          ' код страны отправления товаров
                End If
                aValueVar.Add(DT_STAT.Rows(i).Item("D_LOAD_FROM_FTS"))      ' дата загрузки СФ
                aValueVar.Add(DT_STAT.Rows(i).Item("VBK_STATUS_TEXT"))      ' результат загрузки СФ
                If IsDBNull(DT_STAT.Rows(i).Item("D_PRED_BANK")) = False Then
                    ' Only this date gets an explicit dd.MM.yyyy format. DATE_O and
                    ' D_LOAD_FROM_FTS go through plain ToString when they are written, so their
                    ' text follows the current culture's default.
                    aValueVar.Add(CType(DT_STAT.Rows(i).Item("D_PRED_BANK"), DateTime).ToString("dd.MM.yyyy"))      ' дата представления СПД в банк
                Else
                    aValueVar.Add("")
                End If

                ' Rows.Add with no argument appends the new row at the end of the table, below the
                ' placeholder row.
                obTable.Rows.Add()

                intk = intk + 1

                ' Every column of the placeholder row is read again for each result row, so a
                ' placeholder can sit in any column.
                For j = 0 To obTable.Columns.Count - 1
                    Dim rngCell As Object = obTable.Cell(intRowCount, j + 1)
                    ' A Word cell's Range.Text ends with cell-marker characters that Trim does not
                    ' remove, so the name is cut out between the brackets rather than compared
                    ' whole.
                    Dim sNameVarInTemplate As String = rngCell.Range.Text.Trim
                    Dim ind1 As Integer = sNameVarInTemplate.IndexOf("[")
                    Dim ind2 As Integer = sNameVarInTemplate.IndexOf("]")
                    If ind1 >= 0 And ind2 >= 0 Then
                        ' Only the first bracketed name in a cell is used, and text outside the
                        ' brackets is not copied to the new row.
                        sNameVarInTemplate = sNameVarInTemplate.Substring(ind1, ind2 - ind1 + 1)
                        Dim iIndexNameVar = aNameVar.IndexOf(sNameVarInTemplate.ToUpper)
                        ' An unknown name, or a cell without brackets, leaves that cell of the new
                        ' row untouched.
                        If iIndexNameVar > -1 Then
                            obTable.Cell(intRowCount + intk, j + 1).Range.Text = aValueVar(iIndexNameVar).ToString.Trim
                        End If
                    End If
                Next

            Next

            ' The placeholder row must be deleted only after the loop, because every iteration
            ' reads its names. With no result rows, this deletion is the only change to the table.
            obTable.Rows(intRowCount).Delete()

            Return (True)

        Catch ex As Exception

            Common.MsgError("Ошибка формирования таблицы статистических форм в файле уведомления." & vbNewLine & vbNewLine & ex.ToString, _
                "Сообщение об ошибке")
            Return (False)

        Finally
            ' Close(True) saves the filled document. Quit(True) also saves any other documents
            ' still open in this Word instance.
            If WordDoc IsNot Nothing Then WordDoc.Close(True)
            If WordApp IsNot Nothing Then WordApp.Quit(True)
            WordDoc = Nothing
            WordApp = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds aStructReplWord with placeholder and replacement pairs. Client values come from the
    ''' formatted cells of the given grid row, bank values come from Common globals, and the
    ''' responsible person's data comes from the form's text boxes. Entries 0 to 16 are filled, and
    ''' index 17 keeps its default value.
    ''' </summary>
    Private Sub Set_Find_Replace_StuctArray(intRowIndex As Integer)

        Dim StrNAMER As String = ""
        Dim StrNAMER_S As String = ""
        Dim StrTELEX As String = ""
        Dim StrINN As String = ""
        Dim StrKPP As String = ""
        Dim StrPOST_ADRESS As String = ""
        Dim StrService_Office As String = ""

        ReDim aStructReplWord(0)


        StrNAMER = GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim()
        StrNAMER_S = GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim()
        StrTELEX = GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim()
        StrINN = GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim()
        StrKPP = GridDoc.Rows(intRowIndex).Cells("KPP").FormattedValue.ToString.Trim()
        StrPOST_ADRESS = GridDoc.Rows(intRowIndex).Cells("POST_ADRESS").FormattedValue.ToString.Trim()
        StrService_Office = GridDoc.Rows(intRowIndex).Cells("SERVICE_OFFICE").FormattedValue.ToString.Trim()

        ReDim aStructReplWord(0)
        ' ReDim without Preserve discards the earlier contents, so no values from a previous row
        ' survive.
        ReDim aStructReplWord(17)

        ' Полное наименование Банка
        aStructReplWord(0).FindString = "[полное наименование банка]"
        aStructReplWord(0).ReplString = Common.gBankName.Trim()

        ' Краткое наименование Банка
        aStructReplWord(1).FindString = "[краткое наименование банка]"
        aStructReplWord(1).ReplString = Common.gBankName_S.Trim()

        ' Международное наименование Банка
        aStructReplWord(2).FindString = "[международное наименование банка]"
        aStructReplWord(2).ReplString = Common.gBankName_F.Trim()

        ' Обслуживающий офис Банка
        aStructReplWord(3).FindString = "[обслуживающий офис банка]"
        aStructReplWord(3).ReplString = StrService_Office

        ' !!! Юридический адрес Банка
        aStructReplWord(4).FindString = "[юридический адрес банка]"
        aStructReplWord(4).ReplString = Common.gBankAdres.Trim()

        ' Почтовый адрес Банка
        aStructReplWord(5).FindString = "[почтовый адрес банка]"
        aStructReplWord(5).ReplString = Common.gBankPostAdres.Trim()

        ' Полное наименование Клиента
        aStructReplWord(6).FindString = "[полное наименование клиента]"
        aStructReplWord(6).ReplString = StrNAMER

        ' Краткое наименование Клиента
        aStructReplWord(7).FindString = "[краткое наименование клиента]"
        aStructReplWord(7).ReplString = StrNAMER_S

        ' Базовый идентификатор Клиента
        aStructReplWord(8).FindString = "[базовый идентификатор клиента]"
        aStructReplWord(8).ReplString = StrTELEX

        ' ИНН Клиента
        aStructReplWord(9).FindString = "[ИНН клиента]"
        aStructReplWord(9).ReplString = StrINN

        ' КПП Клиента
        aStructReplWord(10).FindString = "[КПП клиента]"
        aStructReplWord(10).ReplString = StrKPP

        ' Почтовый адрес Клиента
        aStructReplWord(11).FindString = "[почтовый адрес клиента]"
        aStructReplWord(11).ReplString = StrPOST_ADRESS

        ' Ответственное лицо, сформировавшее уведомление Клиента
        aStructReplWord(12).FindString = "[ответственное лицо, сформировавшее уведомление]"
        ' The name, position, creation date and phone number are taken from the text boxes as
        ' typed, apart from trimming, with no format check.
        aStructReplWord(12).ReplString = TxtFIO.Text.Trim

        ' Должность ответственного лица, сформировавшего уведомление Клиента
        aStructReplWord(13).FindString = "[должность ответственного лица, сформировавшего уведомление]"
        aStructReplWord(13).ReplString = TxtDOLGNOST.Text.Trim

        ' Дата формирования уведомления
        aStructReplWord(14).FindString = "[дата формирования уведомления]"
        aStructReplWord(14).ReplString = TxtDATE_MAKE.Text.Trim

        ' Текущая дата
        aStructReplWord(15).FindString = "[текущая дата]"
        ' The current date comes from Common.gBaseDate, not from the system clock.
        aStructReplWord(15).ReplString = Common.gBaseDate.ToString("dd.MM.yyyy")

        ' Контактный телефон администратора от банка
        aStructReplWord(16).FindString = "[контактный телефон]"
        aStructReplWord(16).ReplString = txtTELEFON.Text.Trim


    End Sub

    ''' <summary>
    ''' Stores the template folder without a trailing backslash and checks that the template file
    ''' exists before passing the full path to VK.ShowByViewerFromReestr. For example, C:\T\ becomes
    ''' C:\T\TEMPLATE_UVED_ALL_STAT.DOC.
    ''' </summary>
    Private Sub TunerTemplate()
        Dim strPath As String = ""

        Common.gPathTemplate = TxtTemplatePath.Text.Trim

        ' Substring on Length - 1 needs non-empty text. The button is enabled only after
        ' TxtTemplatePath_TextChanged has found an existing folder.
        If Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\" Then
            Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
        End If

        strPath = Common.gPathTemplate & "\" & "TEMPLATE_UVED_ALL_STAT.DOC"
        Try
            If IO.File.Exists(strPath) = False Then
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbNewLine & strPath, MsgBoxStyle.Exclamation, _
                    "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbNewLine & _
                strPath & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, _
                "Сообщение об ошибке")
            Exit Sub
        End Try
        VK.ShowByViewerFromReestr(strPath, Me.Handle, False)
    End Sub

    ''' <summary>
    ''' Replaces the template in the template folder with the .BAC backup from the application
    ''' folder. If a template already exists, the user must confirm first, and Cancel leaves
    ''' everything unchanged.
    ''' </summary>
    Private Sub RestoreTemplate()
        Dim strPath As String = ""
        Dim strPathApp As String = ""
        Dim strPathTemplate As String = ""

        strPathApp = Common.gAppBCCASPath & "\" & "TEMPLATE_UVED_ALL_STAT.BAC"
        Try
            If IO.File.Exists(strPathApp) = False Then
                Beep()
                MsgBox("Не найден файл с резерной копией шаблона уведомления:" & vbNewLine & strPathApp, MsgBoxStyle.Exclamation, _
                    "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с резерной копией шаблона уведомления:" & vbNewLine & _
                strPathApp & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, _
                "Сообщение об ошибке")
            Exit Sub
        End Try

        ' The template folder is re-read from the text box here, so a restore goes to the folder
        ' currently shown.
        Common.gPathTemplate = Me.TxtTemplatePath.Text.Trim

        If Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\" Then
            Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
        End If
        strPathTemplate = Common.gPathTemplate & "\" & "TEMPLATE_UVED_ALL_STAT.DOC"

        ' If the existence check throws, its error is ignored and the restore goes on without
        ' asking.
        Try
            If IO.File.Exists(strPathTemplate) = True Then
                Beep()
                If MsgBox("Существующий шаблон уведомления:" & vbNewLine & _
                    strPathTemplate & vbNewLine & "будет заменён резерной копией шаблона уведомления:" & _
                    vbNewLine & strPathApp & vbNewLine & vbNewLine & "Выполнить замену ?", _
                    MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Запрос на подтверждение выполнения операции") <> MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try

        ' Errors from deleting the old file, such as when no file exists, are ignored. Only a
        ' failed copy is reported.
        Try
            Kill(strPathTemplate)
        Catch ex As Exception

        End Try
        Try
            FileCopy(strPathApp, strPathTemplate)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & _
                strPathApp & vbNewLine & "в файл " & vbNewLine & _
                strPathTemplate & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, _
                "Сообщение об ошибке")
            Exit Sub
        End Try
        MsgBox("Шаблон уведомления восстановлен из резервной копии.", _
            MsgBoxStyle.Information, Me.Text)
    End Sub

    ''' <summary>
    ''' Opens the folder picker at the current letter folder when Dir reports that the folder
    ''' exists, and writes the chosen folder back to TxtFilePath. That in turn fires
    ''' TxtFilePath_TextChanged.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(sender As System.Object, e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim strPath As String = TxtFilePath.Text.Trim
        If strPath.Length > 0 Then
            If strPath.Substring(strPath.Length - 1, 1) = "\" Then
                strPath = strPath.Substring(0, strPath.Length - 1)
            End If
            Try
                ' With FileAttribute.Directory, Dir returns a non-empty name only for an existing
                ' path, so a missing folder leaves the picker at its own default.
                If Dir(strPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strPath
                End If
            Catch ex As Exception
            End Try

        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        ' The same FolderBrowserDialog1 is also used by BtnFolderTemplateBrowser_Click.
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Locks the filter and settings panels while the grid is refilled, and clears the counters
    ''' first so stale counts are not shown. Preview and Make stay disabled here.
    ''' </summary>
    Private Sub btnSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnSelect.Click
        GbTuner.Enabled = False
        Me.GbUslOtbora.Enabled = False
        btnPreview.Enabled = False
        btnMake.Enabled = False

        GridDocCount = 0
        LbCount.Text = ""
        LbNAMER.Text = ""

        If CheckUslOtbora() = True Then
            ' A call with btnSelect as the sender runs FillGrid(False), and any other sender runs
            ' FillGrid(True). btnClear_Click passes btnSelect, so it gets the False branch.
            If sender Is btnSelect Then
                FillGrid(False)
            Else
                FillGrid(True)
            End If
        End If
        GbTuner.Enabled = True
        GbUslOtbora.Enabled = True
    End Sub

    ' очистка критерий поиска
    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click

        If Me.cmbResidents.Items.Count > 0 Then
            Me.cmbResidents.SelectedIndex = 0
        End If
        Me.txtD_LOAD_BEG.Text = ""
        Me.txtD_LOAD_END.Text = ""

        ' Index 0 is the status that Set_STAT_Table turns into "0".
        Me.CmbStatusUved.SelectedIndex = 0
        Me.chkSTATinVBK.Checked = False
        Me.chkSTATnoSPD.Checked = False

        ' After the criteria are reset, the selection runs again so the grid matches the cleared
        ' filters.
        btnSelect_Click(btnSelect, EventArgs.Empty)


    End Sub

    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        Preview()
    End Sub

    Private Sub btnTunerTemplate_Click(sender As System.Object, e As System.EventArgs) Handles btnTunerTemplate.Click
        TunerTemplate()
    End Sub

    ''' <summary>
    ''' Works the same way as BtnFolderBrowser_Click but for the template folder. Choosing a folder
    ''' fires TxtTemplatePath_TextChanged, which may copy in the template.
    ''' </summary>
    Private Sub BtnFolderTemplateBrowser_Click(sender As System.Object, e As System.EventArgs) Handles BtnFolderTemplateBrowser.Click
        Dim strPath As String = TxtTemplatePath.Text.Trim
        If strPath.Length > 0 Then
            If strPath.Substring(strPath.Length - 1, 1) = "\" Then
                strPath = strPath.Substring(0, strPath.Length - 1)
            End If
            Try
                If Dir(strPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strPath
                End If
            Catch ex As Exception
            End Try
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtTemplatePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub btnRestoreTemplate_Click(sender As System.Object, e As System.EventArgs) Handles btnRestoreTemplate.Click
        RestoreTemplate()
    End Sub

    Private Sub btnTunerFileName_Click(sender As System.Object, e As System.EventArgs) Handles btnTunerFileName.Click
        ' saveFlag_Update_OK is reset before the dialog is shown, so only a save made in this
        ' dialog triggers ReadTunerFileName.
        Dim frmTuner As New FrmTunerUVED_ALL_STAT
        FrmTunerUVED_ALL_STAT.saveFlag_Update_OK = False
        frmTuner.ShowDialog()
        frmTuner.Dispose()
        If FrmTunerUVED_ALL_STAT.saveFlag_Update_OK = True Then
            ReadTunerFileName()
        End If
    End Sub

    ''' <summary>
    ''' Starts by disabling both template buttons and blanking Common.gPathTemplate, so nothing uses
    ''' an unchecked path. Everything is restored only when the folder exists, VK.SetPath succeeds,
    ''' and the template file is present or can be copied in. On any failure the buttons stay
    ''' disabled.
    ''' </summary>
    Private Sub TxtTemplatePath_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtTemplatePath.TextChanged
        btnTunerTemplate.Enabled = False
        btnRestoreTemplate.Enabled = False
        Common.gPathTemplate = ""
        ' While the box has focus the text may be a partial path, so the check waits for Validated.
        If sender IsNot Nothing AndAlso TxtTemplatePath.Focused Then Exit Sub
        If TxtTemplatePath.Text.Trim.Length > 0 Then
            If IO.Directory.Exists(TxtTemplatePath.Text.Trim) Then
                Dim strError As String = "Ошибка записи информации в файл " & vbNewLine & _
                    Common.gBCCASSETFileName
                Try
                    VK.SetPath(False, "PathTemplate", TxtTemplatePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(strError & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try
                ' The text is known to be non-empty here, so taking the last character is safe.
                Common.gPathTemplate = TxtTemplatePath.Text.Trim

                If Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\" Then
                    Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
                End If
                Dim strPath As String = Common.gPathTemplate & "\" & "TEMPLATE_UVED_ALL_STAT.DOC"
                ' A missing template is seeded from the .DOC file in the application folder, while
                ' RestoreTemplate uses the .BAC copy from the same folder.
                Dim strPathApp As String = Common.gAppBCCASPath & "\" & "TEMPLATE_UVED_ALL_STAT.DOC"
                If IO.File.Exists(strPath) = False Then
                    Try
                        FileCopy(strPathApp, strPath)
                    Catch ex As Exception
                        Beep()
                        MsgBox("Ошибка при копировании файла шаблона " & _
                            vbNewLine & strPathApp & vbNewLine & "в каталог с шаблонами в файл " & vbNewLine & _
                            strPath & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, _
                            "Сообщение об ошибке")
                        Exit Sub
                    End Try
                End If
                Me.btnTunerTemplate.Enabled = True
                Me.btnRestoreTemplate.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passing Nothing as the sender skips the focus check, so the full check runs once the user
    ''' leaves the box.
    ''' </summary>
    Private Sub TxtTemplatePath_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles TxtTemplatePath.Validated
        TxtTemplatePath_TextChanged(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Unlike the template path, this check runs on every keystroke. Common.gPathLetters stays
    ''' blank unless the folder exists and VK.SetPath succeeds.
    ''' </summary>
    Private Sub TxtFilePath_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtFilePath.TextChanged
        Common.gPathLetters = ""
        If TxtFilePath.Text.Trim.Length > 0 Then
            If IO.Directory.Exists(TxtFilePath.Text.Trim) Then
                Dim strError As String = "Ошибка записи информации в файл " & vbNewLine & _
                    Common.gBCCASSETFileName
                Try
                    VK.SetPath(False, "PathLetters", TxtFilePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(strError & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try
                ' The letter folder is stored as typed, and unlike the template path it keeps any
                ' trailing backslash.
                Common.gPathLetters = Me.TxtFilePath.Text.Trim
            End If
        End If
    End Sub

End Class

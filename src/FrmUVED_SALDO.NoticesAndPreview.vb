' Builds letters from the Word template TEMPLATE_UVED_SALDO_181I.DOC for rows of GridDoc, either
' in a batch or as a single preview. MakeUVED_SALDO walks the chosen rows and calls
' MakeUVED_SALDO_SELECTED for each one. That method copies the template into the temp folder and
' fills its placeholders and table. It then optionally prints the letter, saves it as DOC or PDF,
' and writes a log entry. Preview runs the same copy-and-fill steps for the current row into a
' "_Preview" subfolder and opens the result in a viewer. Both paths overwrite the shared globals
' gPathTemplate, gPathTemp and gPathLetters with their trailing backslash removed, and they refill
' the form-level arrays aStructReplWord and aStructFillTableWord just before each Word step.
Imports System.IO

Partial Public Class FrmUVED_SALDO

    Private Sub MakeUVED_SALDO()

        ' When GridDocCount is zero or less, nothing happens at all, not even a message.
        If Me.GridDocCount > 0 Then
            ' Despite its name, bError receives the success flag: MakeUVED_SALDO_SELECTED returns
            ' True when a letter was made.
            Dim bError As Boolean
            Dim iSuccess As Integer
            Dim iNotSuccess As Integer
            Dim iCurrentRowIndex As Integer
            Dim strResult As String

            bError = False
            iSuccess = 0
            iNotSuccess = 0
            iCurrentRowIndex = 0
            strResult = ""

            ' Only a blank temp path is rejected here. A temp folder that does not exist only
            ' shows up later, when the template copy fails.
            If gPathTemp.Trim.Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If

            '******************************************************************************

            Me.LbNAMER.Visible = False
            Me.ProgressBar1.Visible = True

            Me.ProgressBar1.Value = 0
            Me.ProgressBar1.Minimum = 0
            ' Maximum is the number of chosen rows, and Value is raised before each row is
            ' processed, so with 3 chosen rows the label shows "1 / 3", then "2 / 3", then "3 /
            ' 3".
            Me.ProgressBar1.Maximum = Me.GridDoc.ChosenRows.Count

            iSuccess = 0
            iNotSuccess = 0
            iCurrentRowIndex = Me.GridDoc.CurrentRowIndex

            Dim lstRows As List(Of DataGridViewRow) = Me.GridDoc.ChosenRows
            Dim iRow As Integer = 0
            Me.GridDoc.ChooseRow(Me.GridDoc.CurrentRowIndex, False)

            Do While iRow < lstRows.Count

                Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
                Me.LbCount.Text = Me.ProgressBar1.Value.ToString + " / " + Me.ProgressBar1.Maximum.ToString
                ' DoEvents lets the progress bar and counter repaint between letters, but it also
                ' lets other queued UI events run while the loop is active.
                Application.DoEvents()

                ' The grid index of the chosen row, not its position in lstRows, is what the
                ' per-row method receives.
                bError = MakeUVED_SALDO_SELECTED(lstRows(iRow).Index)

                If bError = True Then
                    iSuccess = iSuccess + 1
                Else
                    iNotSuccess = iNotSuccess + 1
                    ' Pressing Cancel leaves the remaining rows untouched, and they count neither
                    ' as successes nor as failures. For example, with 5 rows, if row 2 fails and
                    ' the user cancels, the totals are iSuccess = 1 and iNotSuccess = 1.
                    If MsgBox("Продолжить формирование писем ?", CType(MsgBoxStyle.Information + MsgBoxStyle.OkCancel, MsgBoxStyle), Me.Text) <> MsgBoxResult.Ok Then Exit Do
                End If

                iRow = iRow + 1
            Loop

            Me.ProgressBar1.Value = 0
            Me.ProgressBar1.Visible = False

            ' All choice marks are cleared even if the run was cancelled partway, and the row that
            ' was current before the run becomes current again.
            Me.GridDoc.ChooseAllRows(False)
            Me.GridDoc.SetCurrentRow(iCurrentRowIndex)

            Me.LbNAMER.Visible = True

            ' The run is reported as not done only when nothing succeeded. The failure count is
            ' added only when at least one letter succeeded and at least one failed.
            If iSuccess = 0 Then
                strResult = "Формирование Писем с сальдо по УК не выполнено."
            Else
                strResult = "Формирование Писем с сальдо по УК выполнено."
                strResult = strResult + vbCrLf + vbCrLf + "Успешно сформировано писем: " + iSuccess.ToString
                If iNotSuccess > 0 Then strResult = strResult + vbCrLf + "Не сформировано писем из-за ошибок: " + iNotSuccess.ToString
            End If

            '*** выводим
            Beep()
            MsgBox(strResult, MsgBoxStyle.Information, Me.Text)

        End If

    End Sub

    ''' <summary>
    ''' Returns True only when every enabled step succeeded for grid row intRowIndex. Template and
    ''' copy failures show a message here, while replace, table, print and log failures return False
    ''' with no message of their own.
    ''' </summary>
    Private Function MakeUVED_SALDO_SELECTED(ByVal intRowIndex As Integer) As Boolean

        Dim bResult As Boolean
        Dim strPathTemplateFile As String
        Dim strFileName As String
        Dim strFileNameFull As String
        Dim strFilePathLetters As String '*** путь к каталогу куда сохраняются файлы писем после создания (формата .doc)

        bResult = False

        strPathTemplateFile = ""
        strFileName = ""
        strFileNameFull = ""
        strFilePathLetters = ""

        gPathTemplate = Me.TxtTemplatePath.Text
        ' gPathTemplate is a shared global rewritten on every call. TxtTemplatePath must not be
        ' empty, because Substring(Length - 1, 1) throws on an empty string and this method does
        ' not check for that, unlike Preview.
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)

        '*** определяем имя шаблона
        strPathTemplateFile = gPathTemplate & "\TEMPLATE_UVED_SALDO_181I.DOC"

        '*** проверяем наличие шаблона
        Try
            If System.IO.File.Exists(strPathTemplateFile) = False Then
                bResult = False
                Beep()
                MsgBox("Не найден файл с шаблоном письма:" & vbCrLf & strPathTemplateFile, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Return bResult
            End If
        Catch ex As Exception
            bResult = False
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном письма:" & vbCrLf & strPathTemplateFile & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return bResult
        End Try

        ' The stripped value is stored back into gPathTemp, so the change persists for later rows
        ' and for Preview.
        If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)

        '*** формируем имя файла по указаным шаблонам (для каждой строки грида своё, в зависимости от контента строки !!!)
        strFileName = MakeFileNameUVED(intRowIndex)
        ' A temp path entered as "...\TEMP\" becomes "...\TEMP", and the file name is joined with
        ' exactly one separator.
        strFileNameFull = gPathTemp & "\" & strFileName
        '*** копируем в каталог времторных файлов
        Try
            ' Kill raises an error when the file is missing, and that error is ignored so a first
            ' run can proceed. If the old file is locked, Kill also fails silently, and the copy
            ' below then reports the problem.
            Kill(strFileNameFull)
        Catch ex As Exception

        End Try

        Try
            FileCopy(strPathTemplateFile, strFileNameFull)
        Catch ex As Exception
            bResult = False
            Beep()
            ' If the target still exists after the failed copy, the old file could not be removed,
            ' so the message suggests it is open for viewing. Only the other branch includes the
            ' exception text.
            If System.IO.File.Exists(strFileNameFull) = True Then
                MsgBox("Внимание!" & vbCrLf & "Возможно открыто письмо на просмотр." & vbCrLf & vbCrLf & "Ошибка при копировании файла шаблона " & vbCrLf & strPathTemplateFile & vbCrLf & "в каталог для временных файлов в файл " & vbCrLf & strFileNameFull, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & strPathTemplateFile & vbCrLf & "в каталог для временных файлов в файл " & vbCrLf & strFileNameFull & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If

            Return bResult
        End Try

        '****************************************************************
        '*** Делаем преобразование документа
        '****************************************************************
        Dim RetCodeReplace As Integer
        Dim RetCodeFillTable As Integer

        '*** готовим массив со строками для поиска и замены в шаблоне письма
        Set_Find_Replace_StuctArray(intRowIndex)
        '*** Производим замену строчек в документе (обычные строчки по универсальному признаку)
        RetCodeFillTable = 0
        ' Both Word steps report success with 0. Table filling runs only after a successful
        ' replace, and a nonzero code from either step leads to the failure branch further down.
        RetCodeReplace = ReplaceInWordDocStruct(strFileNameFull, Me.aStructReplWord, True)
        '*** Формируем строки таблицы (xxx_....) и вставляем их в соответствующую таблицу в шаблоне письма
        If RetCodeReplace = 0 Then
            '*** готовим массив со строками для поиска и вставки таблицы в шаблон письма
            Set_Find_FillTable_StuctArray(intRowIndex)
            RetCodeFillTable = FillTableInWordDoc(strFileNameFull, Me.aStructFillTableWord, True) '** передаём ссылку на сформированный пустой массив со строками шаблона таблицы
        End If
        '****************************************************************

        If RetCodeReplace = 0 And RetCodeFillTable = 0 Then

            '*** печатаем если надо
            If Me.chkboxToPrint.Checked = True Then
                ' Printing comes before saving and logging. A print failure returns False without
                ' saving, exporting or logging, and the temp file is left in place.
                If PrintWordDoc(strFileNameFull, True) <> 0 Then
                    bResult = False
                    Return bResult
                End If
            End If

            '*** сохраняем файл по новому имени в выбраный каталог если надо
            If Me.chkboxToFile.Checked = True Then
                gPathLetters = Me.TxtFilePath.Text
                ' The letters folder gets the same trailing-backslash stripping, so TxtFilePath
                ' must not be empty when saving is switched on.
                If gPathLetters.Substring(gPathLetters.Length - 1, 1) = "\" Then gPathLetters = gPathLetters.Substring(0, gPathLetters.Length - 1)
                strFilePathLetters = gPathLetters & "\" & strFileName

                ' The DOC copy is skipped when the destination is the temp file itself. Otherwise
                ' the Kill below would delete the very file being copied. The comparison is an
                ' exact string comparison after Trim.
                If strFileNameFull.Trim <> strFilePathLetters.Trim And Me.rbtnDOC.Checked = True Then
                    Try
                        Try
                            ' An earlier letter with the same name is removed first. A failure
                            ' here is ignored, and FileCopy then reports a locked file through the
                            ' outer Catch.
                            Kill(strFilePathLetters)
                        Catch ex As Exception

                        End Try
                        FileCopy(strFileNameFull, strFilePathLetters)
                    Catch ex As Exception
                        bResult = False
                        Beep()
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbCrLf & strFileNameFull & vbCrLf & "в каталог для писем и уведомлений в файл " & vbCrLf & strFilePathLetters & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Return bResult
                    End Try
                End If

                '*** конвертируем формат файла
                If Me.rbtnPDF.Checked = True Then
                    Dim strPDFFileNameFull As String
                    strPDFFileNameFull = strFilePathLetters.Trim
                    ' Replace is case-sensitive and changes every ".DOC" in the path, so
                    ' "...\X.DOC" becomes "...\X.PDF", while a lowercase ".doc" is left as it is.
                    strPDFFileNameFull = strPDFFileNameFull.Replace(".DOC", ".PDF")
                    ' A failed export shows a message. The letter then counts as failed and is not
                    ' logged.
                    If ExportWordDocToPDF(strFileNameFull, True, strPDFFileNameFull) <> 0 Then
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbCrLf & strFileNameFull & vbCrLf & "в каталог для писем и уведомлений в файл " & vbCrLf & strPDFFileNameFull, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        bResult = False
                        Return bResult
                    End If
                End If

            End If

            '*** пишем в журнал если надо
            If Me.chkboxToLog.Checked = True Then
                Dim strFilePath As String
                ' strFilePathLetters is still empty when chkboxToFile is off, so in that case the
                ' log receives an empty path.
                strFilePath = strFilePathLetters.Trim
                If Me.rbtnPDF.Checked = True Then strFilePath = strFilePath.Replace(".DOC", ".PDF")
                If WriteToLog(intRowIndex, strFilePath.Trim) <> 0 Then
                    bResult = False
                    Return bResult
                End If
                ' DATE_MAKE is set to the local time only after the log write has succeeded, so
                ' the grid shows which rows were logged.
                Me.GridDoc.Rows(intRowIndex).Cells("DATE_MAKE").Value = Date.Now
            End If
        Else
            ' A replace or table-fill failure ends up here and returns False without showing its
            ' own message.
            bResult = False
            Return bResult
        End If

        '*** удаляем временный файл из каталога для временных файлов
        Try
            ' Reached only on success. Every failure path returns earlier and keeps the temp file.
            ' A DOC letter written straight into the temp folder is that file, so it is kept.
            If Me.rbtnDOC.Checked = False OrElse strFileNameFull.Trim <> strFilePathLetters.Trim Then Kill(strFileNameFull)
        Catch ex As Exception

        End Try

        ' Reaching this line means the template copy, both Word steps and every enabled print,
        ' save and log step have succeeded.
        bResult = True

        Return bResult

    End Function

    '*******************************************************************************************

    Private Sub SetFormDisabled()
        ' SetFormDisabled and SetFormEnabled switch the same four group boxes off and on, so each
        ' one exactly undoes the other.
        GbTuner.Enabled = False
        GbUslOtbora.Enabled = False
        GbContent.Enabled = False
        GBTypeDoing.Enabled = False
    End Sub
    Private Sub SetFormEnabled()
        GbTuner.Enabled = True
        GbUslOtbora.Enabled = True
        GbContent.Enabled = True
        GBTypeDoing.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds the letter for the current row only. It never prints, saves, logs or deletes, and the
    ''' file stays in the preview folder while the viewer shows it.
    ''' </summary>
    Private Sub Preview()
        ' When there is no current row (CurrentRowIndex below 0), nothing happens.
        If Me.GridDoc.CurrentRowIndex >= 0 Then
            Dim strPathTemplateFile As String
            Dim strFileNameFull As String

            strPathTemplateFile = ""
            strFileNameFull = ""

            ' Checking the text for emptiness first guarantees that the Substring below has at
            ' least one character to read.
            If Me.TxtTemplatePath.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан каталог с шаблонами писем.", MsgBoxStyle.Exclamation, Me.Text)
                Me.BtnFolderTemplateBrowser.Focus()
                Exit Sub
            End If

            gPathTemplate = Me.TxtTemplatePath.Text
            If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)

            '*** определяем имя шаблона
            strPathTemplateFile = gPathTemplate & "\TEMPLATE_UVED_SALDO_181I.DOC"

            '*** проверяем наличие шаблона
            Try
                If System.IO.File.Exists(strPathTemplateFile) = False Then
                    Beep()
                    MsgBox("Не найден файл с шаблоном письма:" & vbCrLf & strPathTemplateFile, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Ошибка при поиске файла с шаблоном письма:" & vbCrLf & strPathTemplateFile & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End Try

            ' Here the temp folder is checked after the template, the reverse of the batch order.
            If gPathTemp.Trim.Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If

            If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)

            '*** создаём отдельный каталог для предварительного просмотра писем (если его нет)
            Try
                ' Errors from folder creation are ignored. The Exists test below decides which
                ' folder is actually used.
                If System.IO.Directory.Exists(gPathTemp & "\" & "_Preview") = False Then
                    System.IO.Directory.CreateDirectory(gPathTemp & "\" & "_Preview")
                End If
            Catch ex As Exception

            End Try

            '*** определяем путь к этому каталогу
            If System.IO.Directory.Exists(gPathTemp & "\" & "_Preview") = True Then
                ' strDirPreview is a form field and is set only when the subfolder exists. If the
                ' subfolder is missing, the field keeps any value it had from an earlier call.
                Me.strDirPreview = gPathTemp & "\" & "_Preview"
            End If

            Dim strDir As String
            ' When strDirPreview is blank, the preview file goes straight into the temp folder
            ' instead.
            strDir = CStr(IIf(Me.strDirPreview.Trim.Length > 0, Me.strDirPreview, gPathTemp))

            '*** формируем имя файла по указаным шаблонам (для каждой строки грида своё, в зависимости от контента строки !!!)
            strFileNameFull = MakeFileNameUVED(Me.GridDoc.CurrentRowIndex)
            strFileNameFull = strDir & "\" & strFileNameFull
            '*** копируем в каталог времторных файлов
            Try
                ' Deleting first means a new preview of the same row replaces the previous one. If
                ' that file is still open, the copy below fails and the message points to that.
                Kill(strFileNameFull)
            Catch ex As Exception

            End Try

            Try
                FileCopy(strPathTemplateFile, strFileNameFull)
            Catch ex As Exception
                Beep()
                If System.IO.File.Exists(strFileNameFull) = True Then
                    MsgBox("Внимание! Возможно письмо уже открыто на просмотр." & vbCrLf & vbCrLf & "Ошибка при копировании файла шаблона " & vbCrLf & strPathTemplateFile & vbCrLf & "в каталог для временных файлов в файл " & vbCrLf & strFileNameFull, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Else
                    MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & strPathTemplateFile & vbCrLf & "в каталог для временных файлов в файл " & vbCrLf & strFileNameFull & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
                Exit Sub
            End Try

            '****************************************************************
            '*** Делаем преобразование документа
            '****************************************************************
            Dim RetCode As Integer

            '*** готовим массив со строками для поиска и замены в шаблоне письма
            Set_Find_Replace_StuctArray(Me.GridDoc.CurrentRowIndex)
            '*** Производим замену строчек в документе (обычные строчки по универсальному признаку)
            RetCode = 0
            ' RetCode is reused for both steps, so the viewer opens only when the replace and the
            ' table fill both returned 0. A failure shows no message here.
            RetCode = ReplaceInWordDocStruct(strFileNameFull, Me.aStructReplWord, True)
            '*** Формируем строки таблицы (xxx_....) и вставляем их в соответствующую таблицу в шаблоне письма
            If RetCode = 0 Then
                '*** готовим массив со строками для поиска и вставки таблицы в шаблон письма
                Set_Find_FillTable_StuctArray(Me.GridDoc.CurrentRowIndex)
                RetCode = FillTableInWordDoc(strFileNameFull, Me.aStructFillTableWord, True)
            End If
            '****************************************************************
            If RetCode = 0 Then
                ShowByViewerFromReestr(strFileNameFull, Me.Handle, False)
            End If

        End If

    End Sub

    '********************************************************************************************************

    Private Sub Set_Find_Replace_StuctArray(ByVal intRowIndex As Integer)
        '*** ФАЙЛ С F-М Контрагентов
        Dim strBase_Identificator As String
        Dim strNAMER As String
        Dim strNAMER_S As String
        Dim strINN As String
        Dim strKPP As String
        Dim strPostAdres As String
        Dim strServiceOffice As String
        Dim strCountPS As String

        strBase_Identificator = ""
        strNAMER = ""
        strNAMER_S = ""
        strINN = ""
        strKPP = ""
        strPostAdres = ""
        strServiceOffice = ""
        strCountPS = ""

        ' ReDim without Preserve throws away the previous contents, so no entry from an earlier
        ' row survives into this one.
        ReDim aStructReplWord(0)

        ' Cells are looked up by column name, and their displayed FormattedValue text is used with
        ' surrounding spaces trimmed.
        strNAMER = Me.GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim
        strNAMER_S = Me.GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim
        ' The base client identifier placeholder takes its value from the TELEX column.
        strBase_Identificator = Me.GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
        strINN = Me.GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
        strKPP = Me.GridDoc.Rows(intRowIndex).Cells("KPP").FormattedValue.ToString.Trim
        strPostAdres = Me.GridDoc.Rows(intRowIndex).Cells("POST_ADRESS").FormattedValue.ToString.Trim
        strServiceOffice = Me.GridDoc.Rows(intRowIndex).Cells("SERVICE_OFFICE").FormattedValue.ToString.Trim
        strCountPS = Me.GridDoc.Rows(intRowIndex).Cells("COUNT_PS").FormattedValue.ToString.Trim

        ReDim aStructReplWord(0)
        ' ReDim(29) creates 30 elements, indices 0 to 29. Only 0 to 18 are assigned below, and the
        ' rest keep their default field values.
        ReDim aStructReplWord(29)
        ' Each entry pairs a literal bracketed placeholder in the template with its replacement
        ' text. Bank values come from globals, client values from the grid row, and the signer and
        ' dates from form text boxes.
        aStructReplWord(0).FindString = "[полное наименование банка]"
        aStructReplWord(0).ReplString = gBankName.Trim

        aStructReplWord(1).FindString = "[краткое наименование банка]"
        aStructReplWord(1).ReplString = gBankName_S.Trim

        aStructReplWord(2).FindString = "[международное наименование банка]"
        aStructReplWord(2).ReplString = gBankName_F.Trim

        aStructReplWord(3).FindString = "[обслуживающий офис банка]"
        aStructReplWord(3).ReplString = strServiceOffice

        aStructReplWord(4).FindString = "[юридический адрес банка]"
        aStructReplWord(4).ReplString = gBankAdres.Trim

        aStructReplWord(5).FindString = "[почтовый адрес банка]"
        aStructReplWord(5).ReplString = gBankPostAdres.Trim

        aStructReplWord(6).FindString = "[полное наименование клиента]"
        aStructReplWord(6).ReplString = strNAMER

        aStructReplWord(7).FindString = "[краткое наименование клиента]"
        aStructReplWord(7).ReplString = strNAMER_S

        aStructReplWord(8).FindString = "[базовый идентификатор клиента]"
        aStructReplWord(8).ReplString = strBase_Identificator

        aStructReplWord(9).FindString = "[ИНН клиента]"
        aStructReplWord(9).ReplString = strINN

        aStructReplWord(10).FindString = "[КПП клиента]"
        aStructReplWord(10).ReplString = strKPP

        aStructReplWord(11).FindString = "[почтовый адрес клиента]"
        aStructReplWord(11).ReplString = strPostAdres

        aStructReplWord(12).FindString = "[количество УК, включённых в письмо]"
        aStructReplWord(12).ReplString = strCountPS

        aStructReplWord(13).FindString = "[ответственное лицо, сформировавшее письмо]"
        aStructReplWord(13).ReplString = Me.TxtFIO.Text.Trim

        aStructReplWord(14).FindString = "[должность ответственного лица, сформировавшего письмо]"
        aStructReplWord(14).ReplString = Me.TxtDOLGNOST.Text.Trim

        aStructReplWord(15).FindString = "[дата формирования письма]"
        aStructReplWord(15).ReplString = Me.TxtDATE_MAKE.Text.Trim

        aStructReplWord(16).FindString = "[по состоянию на]"
        aStructReplWord(16).ReplString = Me.txtD_CALC.Text.Trim

        aStructReplWord(17).FindString = "[текущая дата]"
        ' The current date is written as a two-digit day and month and a four-digit year,
        ' separated by dots.
        aStructReplWord(17).ReplString = Format(gBaseDate, "dd.MM.yyyy")

        aStructReplWord(18).FindString = "[контактный телефон]"
        aStructReplWord(18).ReplString = Me.txtTELEFON.Text.Trim

    End Sub

End Class

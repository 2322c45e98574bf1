' Loads the ДТ rows matching the form's filters from a stored procedure into GridDoc, then builds
' Word notices from a fixed template. A notice is built either for the current row (preview) or
' for every chosen row (mass generation). FillGrid sets GridDocCount, the counters and the button
' states that MakeUVED_DT and Preview rely on afterwards. MakeUVED_DT walks the chosen rows and
' passes each row index to MakeUVED_DT_SELECTED. Both the per-row builder and Preview copy the
' template into a temp folder and fill the shared aStructReplWord array through
' Set_Find_Replace_StuctArray before running the text replacement, then add the table through
' Set_DT_Table. The shared path fields gPathTemplate, gPathTemp and gPathLetters are rewritten on
' each call, with one trailing backslash stripped.
Imports System.IO
Imports System.Math

Imports BCCAS.Convert
Imports BCCAS.Message

Partial Public Class FrmUVED_ALL_DT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the labels and GridDocCount first, so a failed query leaves them empty and zero,
    ''' which MakeUVED_DT checks before doing anything. The no-data message is shown only when
    ''' pFlagShowMsg is False.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        Try
            LbCount.Text = ""
            LbNAMER.Text = ""
            GridDocCount = 0
            Dim intResidentID As Integer = 0
            Dim tSTATUS_UVED As Int16 = 0 'в обработке

            ' Index 0 of the resident combo means no filter, so RESIDENT_ID is passed as NULL. Any
            ' other index maps to the dataset row one lower; for example, SelectedIndex 3 reads
            ' row 2.
            If cmbResidents.SelectedIndex > 0 Then
                intResidentID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")
            End If
            ' Only indexes 1 and 2 send their own status code; index 0 or any other index sends 0.
            Select Case CmbStatusUved.SelectedIndex
                Case 1  'не обработанные
                    tSTATUS_UVED = 1
                Case 2  'обработанные
                    tSTATUS_UVED = 2
            End Select

            Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.GTD_ARJ_FTS_DETAILS_SELECT_UVED_ALL_DT", CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID", IIf(intResidentID > 0, intResidentID, DBNull.Value))
                ' An empty date box sends NULL. A filled one must parse as dd.MM.yyyy, and a parse
                ' failure lands in the Catch below.
                .AddWithValue("@D_LOAD_BEG", If(txtD_LOAD_BEG.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(txtD_LOAD_BEG.Text.Trim, "dd.MM.yyyy")), DBNull.Value))
                .AddWithValue("@D_LOAD_END", If(txtD_LOAD_END.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(txtD_LOAD_END.Text.Trim, "dd.MM.yyyy")), DBNull.Value))
                .AddWithValue("@STATUS_UVED", tSTATUS_UVED)
                ' Unchecked boxes send NULL rather than "0", so the procedure sees either "1" or
                ' no value.
                .AddWithValue("@FLAG_DT_VBK", IIf(chkDTinVBK.Checked = False, DBNull.Value, "1"))
                .AddWithValue("@FLAG_DT_SPD", IIf(chkDTnoSPD.Checked = False, DBNull.Value, "1"))
                .AddWithValue("@PR_REZ", CInt(PR_REZ))
                .AddWithValue("@PR_NOTREZ", CInt(PR_NOTREZ))

                .AddWithValue("@TYPE_B", CInt(TYPE_B))
                .AddWithValue("@TYPE_F", CInt(TYPE_F))
                .AddWithValue("@TYPE_I", CInt(TYPE_I))
                .AddWithValue("@TYPE_P", CInt(TYPE_P))
                .AddWithValue("@TYPE_U", CInt(TYPE_U))
                .AddWithValue("@UID", BCCAS.Current.User.UID)
                ' The report name is sent trimmed and upper-cased; a blank name sends NULL.
                .AddWithValue("@REPORT_NAME", IIf(NameReport.Trim.Length > 0, NameReport.Trim.ToUpper, DBNull.Value))
            End With
            Dim QueryResult As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
            If QueryResult.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", QueryResult.Error, Text)
            Else
                GridDoc.UpdateDataSource(QueryResult.DT)
                GridDocCount = GridDoc.RowCount

                ' Shows position over total; for example, current index 0 of 5 rows gives "1 / 5",
                ' and an empty grid gives "0 / 0".
                LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
                LbNAMER.Text = ""
                If GridDocCount > 0 Then
                    ' This line is reached only with rows present, so the nested IIf checks always
                    ' fall through to reading the NAMER cell of the current row.
                    LbNAMER.Text = IIf(GridDocCount = 0, "", IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
                End If

                If GridDocCount > 0 Then
                    btnPreview.Enabled = True
                    btnMake.Enabled = True
                Else
                    btnPreview.Enabled = False
                    btnMake.Enabled = False

                    If pFlagShowMsg = False Then
                        MsgBox("По заданным условиям отбора данных не найдено.", vbOKOnly + vbInformation, Text)
                    End If
                End If
                ' Audit users can still preview, but Make stays disabled for them whatever the row
                ' count.
                If BCCAS.Current.User.IsAUDIT Then
                    btnMake.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgError("Ошибка при отборе ДТ." & vbCrLf & ex.ToString, Text)
        Finally
            ' Runs on success and on error alike, closing gConString in both cases.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Needs GridDocCount from FillGrid and a non-empty gPathTemp. Each row's success or failure is
    ''' counted and summarised in one message at the end.
    ''' </summary>
    Private Sub MakeUVED_DT()
        'массовое формирование уведомлений о ДТ

        If GridDocCount > 0 Then       ' проверка наличия ДТ 
            Dim intReportCount As Integer = 0
            Dim intReportErrorCount As Integer = 0
            Dim intRowIndexGridDoc As Integer = 0
            Dim strMassages As String = ""

            If gPathTemp.Trim.Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", vbExclamation, "Сообщение об ошибке")
                Exit Sub
            End If

            LbNAMER.Visible = False
            ProgressBar1.Visible = True
            ProgressBar1.Value = 0
            ProgressBar1.Minimum = 0
            ' The bar's maximum is the number of chosen rows and each row advances it by one, so
            ' LbCount reads, for example, "2 / 7".
            ProgressBar1.Maximum = GridDoc.ChosenRows.Count()
            intReportCount = 0
            intReportErrorCount = 0
            ' Saves the current row so it can be restored after all choices are cleared below.
            intRowIndexGridDoc = GridDoc.CurrentRowIndex

            Dim chosenRows As List(Of DataGridViewRow) = GridDoc.ChosenRows
            Dim rowNumber As Integer = 0
            ' The rows to process are taken into chosenRows before the current row's choice is
            ' cleared here.
            GridDoc.ChooseRow(GridDoc.CurrentRowIndex, False)
            Do While rowNumber < chosenRows.Count
                ProgressBar1.Value = ProgressBar1.Value + 1
                LbCount.Text = ProgressBar1.Value.ToString + " / " + ProgressBar1.Maximum.ToString

                ' Lets the form repaint the bar and counter between rows, since building a notice
                ' runs on the UI thread.
                Application.DoEvents()

                If MakeUVED_DT_SELECTED(chosenRows(rowNumber).Index) Then
                    intReportCount += 1
                Else
                    intReportErrorCount += 1
                    ' After a failed row the user decides: OK moves on to the next row, while
                    ' Cancel stops and skips the rest. Rows already built stay counted.
                    If MsgBox("Продолжить формирование уведомлений ?", vbOKCancel + vbInformation, Text) <> vbOK Then
                        Exit Do
                    End If
                End If
                rowNumber += 1
            Loop

            ProgressBar1.Value = 0
            ProgressBar1.Visible = False

            'необходимо снять все выделения в гриде после формирования уведомлений
            GridDoc.ChooseAllRows(False)
            GridDoc.SetCurrentRow(intRowIndexGridDoc)
            LbNAMER.Visible = True

            ' With zero successes only the "not done" text is shown, even if errors were counted.
            ' For example, 3 built and 1 failed gives the success text with both counts.
            If intReportCount = 0 Then
                strMassages = "Формирование Уведомлений о ДТ, поступивших из ФТС России не выполнено."
            Else
                strMassages = "Формирование Уведомлений о ДТ, поступивших из ФТС России выполнено." & vbNewLine & vbNewLine & "Успешно сформировано уведомлений: " & intReportCount.ToString
                If intReportErrorCount > 0 Then
                    strMassages = strMassages & vbNewLine & "Не сформировано уведомлений из-за ошибок: " & intReportErrorCount.ToString
                End If
            End If
            Beep()
            MsgBox(strMassages, vbOKOnly + vbInformation, Text)
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when it reaches the last line. Every Exit Function before that returns
    ''' False, because the function's result is assigned nowhere else.
    ''' </summary>
    Private Function MakeUVED_DT_SELECTED(ByVal intRowIndex As Integer) As Boolean
        'процесс формирования одного уведомления о ДТ
        Dim flagRes As Boolean = False
        Dim strFilePathTemplate As String = ""
        Dim strFileNameUved As String = ""
        Dim strFilePathTempFileNameUved As String = ""
        Dim strFilePathFileNameLetter As String = ""

        gPathTemplate = TxtTemplatePath.Text
        ' Strips one trailing backslash so the joined path has exactly one separator; for example,
        ' "C:\T\" becomes "C:\T" and then "C:\T\TEMPLATE_UVED_ALL_DT_181I.DOC".
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If

        strFilePathTemplate = gPathTemplate + "\" + "TEMPLATE_UVED_ALL_DT_181I.DOC"
        Try
            If File.Exists(strFilePathTemplate) = False Then
                flagRes = False
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbCrLf & strFilePathTemplate, vbExclamation, "Сообщение об ошибке")
                Exit Function
            End If
        Catch ex As Exception
            flagRes = False
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbNewLine & strFilePathTemplate & vbNewLine & ex.ToString, _
               vbExclamation, "Сообщение об ошибке")
            Exit Function
        End Try


        If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then
            gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
        End If

        ' The temp copy and the copy in the letters folder share this file name, so the two paths
        ' differ only by folder.
        strFileNameUved = MakeFileNameUVED(intRowIndex)
        strFilePathTempFileNameUved = gPathTemp + "\" + strFileNameUved
        ' Paths longer than 250 characters are cut to their first 250 characters.
        If strFilePathTempFileNameUved.Trim.Length > 250 Then
            strFilePathTempFileNameUved = strFilePathTempFileNameUved.Substring(0, 250)
        End If
        'временный файл уведомления не должен дублировать уже имеющиеся
        Try
            ' Deletes any earlier file of the same name. Errors, such as the file not being there,
            ' are ignored, and the copy below reports any real clash.
            Kill(strFilePathTempFileNameUved)
        Catch ex As Exception
        End Try
        Try
            'сделать копию шаблона уведомления в каталог для временных файлов
            FileCopy(strFilePathTemplate, strFilePathTempFileNameUved)
        Catch ex As Exception
            flagRes = False
            Beep()
            ' If the target still exists after the failed copy, the delete above did not remove
            ' it, so the message points to a notice left open for viewing.
            If File.Exists(strFilePathTempFileNameUved) = True Then
                MsgBox("Внимание!" + vbNewLine + _
                       "Возможно открыто уведомление на просмотр." + vbNewLine + vbNewLine + _
                       "Ошибка при копировании файла шаблона " + vbNewLine + strFilePathTemplate + vbNewLine + _
                       "в каталог для временных файлов в файл " + vbNewLine + strFilePathTempFileNameUved, _
                       vbExclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " + vbNewLine + strFilePathTemplate + vbNewLine + _
                       "в каталог для временных файлов в файл " + vbNewLine + strFilePathTempFileNameUved + vbNewLine + _
                        ex.ToString, vbExclamation, "Сообщение об ошибке")
            End If
            Exit Function
        End Try
        ' необходимо заполнить массив структур на поиск/замены в ворд документе уведомления
        Set_Find_Replace_StuctArray(intRowIndex)
        ' заменить текстовые данные в уведомлении по шаблону из массива структур
        If GALDELIX.ReplaceInWordDocStruct(strFilePathTempFileNameUved, aStructReplWord, True) = 0 Then

            ' By this point aStructReplWord has been filled for this row and the text replacement
            ' has returned 0. The table is added only after that, and a False result fails the
            ' row.
            If Set_DT_Table(strFilePathTempFileNameUved, intRowIndex) Then
                'печать уведомления, если пользователь просил печать
                If chkboxToPrint.Checked Then
                    ' Any nonzero return from printing fails the row before anything is saved or
                    ' logged.
                    If GALDELIX.PrintWordDoc(strFilePathTempFileNameUved, True) <> 0 Then
                        flagRes = False
                        Exit Function
                    End If
                End If
                'проверка на печать уведомления в файл в каталоге для выходных писем
                If chkboxToFile.Checked Then
                    ' The letters folder is read from the form on each call and stripped of one
                    ' trailing backslash like the other paths.
                    gPathLetters = TxtFilePath.Text
                    If gPathLetters.Substring(gPathLetters.Length - 1, 1) = "\" Then
                        gPathLetters = gPathLetters.Substring(0, gPathLetters.Length - 1)
                    End If
                    ' Uses the same file name as the temp copy, placed in the letters folder.
                    strFilePathFileNameLetter = gPathLetters + "\" + strFileNameUved
                    'сохранение уведомления в каталоге для выходных писем в формате DOC
                    If strFilePathTempFileNameUved.Trim <> strFilePathFileNameLetter.Trim And rbtnDOC.Checked = True Then
                        ' Copies only for DOC output and only when the letters path differs from
                        ' the temp path; when they match, the temp file already is the notice.
                        Try
                            'Удаление если с таким же именем уже есть в каталоге с выходящей перепиской
                            Kill(strFilePathFileNameLetter)
                        Catch ex As Exception
                        End Try
                        Try
                            'Перенос файла из временного каталога в каталог с выходящей перепиской
                            FileCopy(strFilePathTempFileNameUved, strFilePathFileNameLetter)
                        Catch ex As Exception
                            flagRes = False
                            Beep()
                            MsgBox("Ошибка при копировании из каталога временных файлов файла " + vbNewLine + strFilePathTempFileNameUved + vbNewLine + _
                                   "в каталог для писем и уведомлений в файл " + vbNewLine + strFilePathFileNameLetter + vbNewLine + _
                                   ex.ToString, vbExclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If
                    'сохранение уведомления в каталоге для выходных писем в формате PDF
                    If rbtnPDF.Checked Then
                        Dim strFilePathFileNameLetterPDF As String = strFilePathFileNameLetter.Trim
                        ' Swaps ".DOC" for ".PDF"; for example, "...\N1.DOC" becomes "...\N1.PDF".
                        ' Replace is case-sensitive, so only the upper-case extension changes.
                        strFilePathFileNameLetterPDF = strFilePathFileNameLetterPDF.Replace(".DOC", ".PDF")
                        ' A failed PDF export shows a message and fails the row before it is logged.
                        If GALDELIX.ExportWordDocToPDF(strFilePathTempFileNameUved, True, strFilePathFileNameLetterPDF) <> 0 Then
                            MsgBox("Ошибка при копировании из каталога временных файлов файла " + vbNewLine + strFilePathTempFileNameUved + vbNewLine + _
                                   "в каталог для писем и уведомлений в файл " + vbNewLine + strFilePathFileNameLetterPDF, vbExclamation, "Сообщение об ошибке")
                            flagRes = False
                            Exit Function
                        End If
                    End If
                End If
                'запись в журнал Уведомлений
                If chkboxToLog.Checked Then
                    ' The logged path is the letters path. When chkboxToFile is unchecked,
                    ' strFilePathFileNameLetter is still empty, so an empty path is logged.
                    Dim strFilePathFileNameLetterLog As String = strFilePathFileNameLetter.Trim
                    If rbtnPDF.Checked Then
                        ' Keeps the logged name equal to the PDF name built above when PDF output
                        ' is chosen.
                        strFilePathFileNameLetterLog = strFilePathFileNameLetterLog.Replace(".DOC", ".PDF")
                    End If
                    If WriteToLog(intRowIndex, strFilePathFileNameLetterLog.Trim) = False Then
                        flagRes = False
                        Exit Function
                    End If
                    ' Stamps the grid row with the build time so it shows without reloading; this
                    ' happens only after WriteToLog returned True.
                    GridDoc.Rows(intRowIndex).Cells("DATE_MAKE").Value = Date.Now
                End If
            Else
                ' A False result from Set_DT_Table fails the row.
                flagRes = False
                Exit Function
            End If
        Else
            ' A nonzero result from the text replacement fails the row.
            flagRes = False
            Exit Function
        End If

        'после формирования уведомления файл необходимо удалить из каталога временных файлов
        Try
            ' Reached only on success; the failure exits above leave the temporary file in place.
            ' A DOC saved into the temp folder itself is the notice, so it stays.
            If Not (chkboxToFile.Checked AndAlso rbtnDOC.Checked AndAlso strFilePathTempFileNameUved.Trim = strFilePathFileNameLetter.Trim) Then
                Kill(strFilePathTempFileNameUved)
            End If
        Catch ex As Exception
        End Try

        flagRes = True
        MakeUVED_DT_SELECTED = flagRes
    End Function


    ''' <summary>
    ''' Turns off the four group boxes holding settings and filters; SetFormEnabled below turns the
    ''' same four back on.
    ''' </summary>
    Private Sub SetFormDisabled()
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
    ''' Builds one notice for the current row into a preview folder and opens it, with no printing,
    ''' saving to letters or logging. The file is left in place afterwards.
    ''' </summary>
    Private Sub Preview()
        'предварительный просмотр массивом структур

        If GridDoc.CurrentRowIndex >= 0 Then       ' проверка наличия уведомления  

            Dim strFilePathTemplate As String = ""
            Dim strFilePathFileNameLetterPreview As String = ""

            ' An empty template folder stops here, with focus moved to the browse button.
            If Me.TxtTemplatePath.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан каталог с шаблонами уведомлений.", vbExclamation, Me.Text)
                Me.BtnFolderTemplateBrowser.Focus()
                Exit Sub
            Else
                gPathTemplate = Me.TxtTemplatePath.Text
                If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
                    gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
                End If
                strFilePathTemplate = gPathTemplate + "\" + "TEMPLATE_UVED_ALL_DT_181I.DOC"
                'проверка наличия файла с шаблоном
                Try
                    If File.Exists(strFilePathTemplate) = False Then
                        Beep()
                        MsgBox("Не найден файл с шаблоном уведомления:" & vbCrLf & strFilePathTemplate, vbExclamation, "Сообщение об ошибке")
                        Exit Sub
                    End If
                Catch ex As Exception
                    Beep()
                    MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbNewLine & strFilePathTemplate & vbNewLine & ex.ToString, _
                       vbExclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try
            End If

            If gPathTemp.Trim.Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", vbExclamation, "Сообщение об ошибке")
                Exit Sub
            Else
                If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then
                    gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
                End If
                'каталог для предварительного просмотра
                Try
                    ' Creation errors are ignored; the Exists check below decides whether the
                    ' _Preview folder is used.
                    If Not Directory.Exists(gPathTemp + "\_Preview") Then
                        Directory.CreateDirectory(gPathTemp + "\_Preview")
                    End If
                Catch ex As Exception
                End Try

                If Directory.Exists(gPathTemp + "\_Preview") Then
                    strDirPreview = gPathTemp + "\_Preview"
                End If
                'временный файл уведомления не должен дублировать уже имеющиеся
                Dim strDirLetterPreview As String = IIf(strDirPreview.Trim.Length > 0, strDirPreview, gPathTemp)
                strFilePathFileNameLetterPreview = MakeFileNameUVED(GridDoc.CurrentRowIndex)
                strFilePathFileNameLetterPreview = strDirLetterPreview + "\" + strFilePathFileNameLetterPreview

                Try
                    ' Failures to delete an earlier preview of the same row are ignored; the copy
                    ' below then reports the clash.
                    Kill(strFilePathFileNameLetterPreview)
                Catch ex As Exception
                End Try
                Try
                    'сделать копию своего шаблона уведомления
                    FileCopy(strFilePathTemplate, strFilePathFileNameLetterPreview)
                Catch ex As Exception
                    Beep()
                    If File.Exists(strFilePathFileNameLetterPreview) = True Then
                        MsgBox("Внимание! Возможно уведомление уже открыто на просмотр." + vbNewLine + vbNewLine + _
                               "Ошибка при копировании файла шаблона " + vbNewLine + strFilePathTemplate + vbNewLine + _
                               "в каталог для временных файлов в файл " & vbNewLine + strFilePathFileNameLetterPreview, vbExclamation, "Сообщение об ошибке")
                    Else
                        MsgBox("Ошибка при копировании файла шаблона " + vbNewLine + strFilePathTemplate + vbNewLine + _
                                       "в каталог для временных файлов в файл " & vbNewLine + strFilePathFileNameLetterPreview + vbNewLine + _
                                       ex.ToString, vbExclamation, "Сообщение об ошибке")
                    End If
                    Exit Sub
                End Try
                ' необходимо заполнить массив структур на поиск/замены в ворд документе уведомления
                Set_Find_Replace_StuctArray(GridDoc.CurrentRowIndex)
                ' заменить текстовые данные в уведомлении по шаблону из массива структур
                If GALDELIX.ReplaceInWordDocStruct(strFilePathFileNameLetterPreview, aStructReplWord, True) = 0 Then
                    ' The viewer is opened only when the text replacement returned 0 and
                    ' Set_DT_Table returned True. Otherwise nothing is shown and this method gives
                    ' no message.
                    If Set_DT_Table(strFilePathFileNameLetterPreview, GridDoc.CurrentRowIndex) Then
                        VK.ShowByViewerFromReestr(strFilePathFileNameLetterPreview, Me.Handle, False)
                    End If
                End If
            End If
        End If
    End Sub

End Class

' Loads notice candidates for violations into a grid from a stored procedure, then builds a Word
' notice for each chosen row from a fixed template. FillGrid runs the query with the filter combos
' and enables or disables the make and preview buttons. MakeUVED_VIOLATIONS walks the chosen rows
' and calls MakeUVED_VIOLATIONS_SELECTED for each one. That function copies the template into the
' temp folder, fills its placeholders and table, and then prints, saves as DOC or PDF, and logs.
' Preview runs the same template fill for the current row into a _Preview subfolder and opens the
' result in a viewer. The placeholder arrays aStructReplWord and aStructFillTableWord are shared
' form state, so they must be rebuilt for a row just before each GALDELIX call that reads them.
Option Explicit On

Imports System.Windows.Forms

Partial Public Class FrmUVED_VIOLATIONS
    Inherits System.Windows.Forms.Form

    '--------- Отборы данных
    '--------- Печать и Превью
    '--------- Report
    '--------- Шаблоны
    '--------- Данные

    '-------------------------------------------------------------------------
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        Dim CmdS As SqlClient.SqlCommand
        Dim CmdSPar As SqlClient.SqlParameterCollection

        Try
            ' Counters and labels are reset before the query, so a failed query leaves them blank
            ' and GridDocCount at zero while the grid keeps its previous rows.
            LbCount.Text = ""
            LbNAMER.Text = ""
            GridDocCount = 0

            Dim lngRESIDENT_ID As Integer = 0
            Dim intSTATUS_UVED As Int16 = 0

            ' Combo index 0 leaves the id at 0, which is sent as NULL. Index n reads row n-1 of
            ' DS_Residents, so the combo list must match the table order with one extra leading
            ' entry.
            If Me.cmbResidents.SelectedIndex > 0 Then
                ' значит выбрали Клиента из списка
                lngRESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))
            End If
            ' Any status index other than 1 or 2 sends 0.
            If Me.CmbStatusUved.SelectedIndex = 1 Then
                intSTATUS_UVED = 1
            ElseIf Me.CmbStatusUved.SelectedIndex = 2 Then
                intSTATUS_UVED = 2
            End If

            CmdS = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_SELECT_UVED_VIOLATIONS ", CommandType.StoredProcedure)
            CmdSPar = CmdS.Parameters
            CmdSPar.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            CmdSPar.AddWithValue("@RESIDENT_ID", IIf(lngRESIDENT_ID > 0, lngRESIDENT_ID, DBNull.Value))
            CmdSPar.AddWithValue("@YEAR", Me.cmbYear.Text.Trim)
            ' The zero-based month index is turned into a two-digit month string. Index 0 gives
            ' "01", index 8 gives "09" and index 11 gives "12".
            CmdSPar.AddWithValue("@MONTH", IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1)))
            ' The decade is sent as a one-based string, so index 0 gives "1" and index 2 gives
            ' "3".
            CmdSPar.AddWithValue("@DECADE", (Me.cmbDecade.SelectedIndex + 1).ToString)
            CmdSPar.AddWithValue("@STATUS_UVED", intSTATUS_UVED)

            CmdSPar.AddWithValue("@PR_REZ", CInt(PR_REZ))
            CmdSPar.AddWithValue("@PR_NOTREZ", CInt(PR_NOTREZ))
            CmdSPar.AddWithValue("@TYPE_B", CInt(TYPE_B))
            CmdSPar.AddWithValue("@TYPE_F", CInt(TYPE_F))
            CmdSPar.AddWithValue("@TYPE_I", CInt(TYPE_I))
            CmdSPar.AddWithValue("@TYPE_P", CInt(TYPE_P))
            CmdSPar.AddWithValue("@TYPE_U", CInt(TYPE_U))

            CmdSPar.AddWithValue("@UID", BCCAS.Current.User.UID)
            ' A report name that is blank after trimming is sent as NULL; otherwise it is sent
            ' trimmed and upper-cased.
            CmdSPar.AddWithValue("@REPORT_NAME", IIf(Me.NameReport.Trim.Length > 0, Me.NameReport.Trim.ToUpper, DBNull.Value))

            Dim DT As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(CmdS)

            ' A non-zero Status means the query failed. The method returns before the grid is
            ' updated, and Finally still closes the connection.
            If DT.Status <> 0 Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", DT.Error, Me.Text)
                Return
            End If

            ' Передаем в табл ВПЗ
            GridDoc.UpdateDataSource(DT.DT)
            GridDocCount = GridDoc.RowCount

            ' Shows the current row position over the total. For example, current index 4 of 10
            ' rows shows "5 / 10", and an empty result shows "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            LbNAMER.Text = ""
            If GridDocCount > 0 Then
                ' Shows the formatted NAMER cell of the current row, reached only when the grid
                ' has rows.
                LbNAMER.Text = IIf(GridDocCount = 0, "", IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
            End If

            If GridDocCount > 0 Then
                btnPreview.Enabled = True
                btnMake.Enabled = True
            Else
                btnPreview.Enabled = False
                btnMake.Enabled = False
                ' The "nothing found" message appears only when pFlagShowMsg is False; passing
                ' True keeps the empty result silent.
                If pFlagShowMsg = False Then
                    MsgBox("По заданным условиям отбора данных не найдено.", vbOKOnly + vbInformation, Me.Text)
                End If
            End If

            ' Меры для аудита
            If BCCAS.Current.User.IsAUDIT = True Then
                ' Audit users cannot make notices whatever the row count; the preview button keeps
                ' the state set above.
                btnMake.Enabled = False
            End If

        Catch ex As Exception
            Common.MsgError("Ошибка при отборе Клиентов Банка." & ControlChars.NewLine & ex.ToString, Me.Text)
        Finally
            ' Runs on every exit path, including the early return after a failed query.
            Common.gConString.Close()
        End Try
    End Sub
    '-------------------------------------------------------------------------
    Private Sub MakeUVED_VIOLATIONS()
        Dim i As Integer
        Dim colDataGridViewRow As Collections.Generic.List(Of DataGridViewRow)

        Dim NumVipEx As Integer
        Dim NumVipNodEx As Integer
        Dim NumVipNoAll As Integer

        Dim intCurGridIndex As Integer
        Dim strRes As String

        ' Does nothing when the last FillGrid loaded no rows.
        If GridDocCount = 0 Then Exit Sub

        NumVipEx = 0
        NumVipNodEx = 0
        NumVipNoAll = 0
        strRes = ""

        ' Only the temp folder setting is checked here; the template file is checked again for
        ' each row.
        If Common.gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Не найден каталог для временных файлов.", vbOKOnly + vbExclamation, "Сообщение об ошибке")
            Exit Sub
        End If

        LbNAMER.Visible = False

        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ' The maximum equals the chosen-row count, so one increment per row fills the bar exactly.
        ProgressBar1.Maximum = GridDoc.ChosenRows.Count

        NumVipEx = 0
        NumVipNodEx = 0
        intCurGridIndex = Me.GridDoc.CurrentRowIndex

        ' The chosen-row list is taken before the current row is unchosen on the next line.
        colDataGridViewRow = GridDoc.ChosenRows

        GridDoc.ChooseRow(GridDoc.CurrentRowIndex, False)

        For i = 0 To colDataGridViewRow.Count - 1
            '-----------------------
            ProgressBar1.Value = ProgressBar1.Value + 1
            LbCount.Text = ProgressBar1.Value.ToString & " / " & ProgressBar1.Maximum.ToString
            ' DoEvents repaints the bar and counter between rows, because each row runs slow Word
            ' operations.
            Application.DoEvents()
            '-----------------------------
            If MakeUVED_VIOLATIONS_SELECTED(colDataGridViewRow(i).Index) = True Then
                NumVipEx = NumVipEx + 1
            Else
                NumVipNodEx = NumVipNodEx + 1
                ' After a failed row, OK continues with the next row and Cancel stops the loop.
                ' Rows that were never reached count as neither made nor failed.
                If MsgBox("Продолжить формирование уведомлений ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then
                Else
                    Exit For
                End If
            End If
        Next
        '-----------------

        ProgressBar1.Value = 0
        ProgressBar1.Visible = False

        ' Clears every choice and restores the current row saved before the loop.
        GridDoc.ChooseAllRows(False)
        GridDoc.SetCurrentRow(intCurGridIndex)

        LbNAMER.Visible = True

        ' With no successes, the "not done" text is shown even if rows failed. For example, 3
        ' successes and 1 failure give the success text with 3 plus an error line with 1.
        If NumVipEx = 0 Then
            strRes = "Формирование Уведомлений о выявленных нарушениях не выполнено."
        Else
            strRes = "Формирование Уведомлений о выявленных нарушениях выполнено." & ControlChars.NewLine & ControlChars.NewLine & _
                     "Успешно сформировано уведомлений: " & NumVipEx.ToString
            If NumVipNodEx > 0 Then
                strRes = strRes & ControlChars.NewLine & "Не сформировано уведомлений из-за ошибок: " & NumVipNodEx.ToString
            End If
        End If

        Beep()
        MsgBox(strRes, vbOKOnly + vbInformation, Me.Text)
    End Sub
    '-----------------------------------------------------------------------------------
    '       Формирование уведомления (печать, сохранение, регистрация)
    Private Function MakeUVED_VIOLATIONS_SELECTED(ByVal intRowIndex As Integer) As Boolean
        ' Stays False unless the end of the function is reached; each failed step returns False at
        ' once.
        Dim retFunction As Boolean = False

        Dim strFormatUVED As String
        Dim strTemplateUVED As String
        Dim strLetterFile As String
        Dim strTempFileWithPath As String

        Dim intRes_Repl As Integer
        Dim intRes_FillT As Integer

        strTemplateUVED = ""
        strFormatUVED = ""
        strTempFileWithPath = ""
        strLetterFile = ""

        intRes_Repl = 0
        intRes_FillT = 0
        '--------------
        gPathTemplate = TxtTemplatePath.Text
        ' Strips one trailing backslash so the join below adds exactly one separator. For example,
        ' "D:\Tpl\" becomes "D:\Tpl".
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)

        strTemplateUVED = gPathTemplate & "\" & "TEMPLATE_UVED_VIOLATIONS_181I.DOC"

        Try
            If System.IO.File.Exists(strTemplateUVED) = False Then
                retFunction = False
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & ControlChars.NewLine & strTemplateUVED, vbOKOnly + vbExclamation, "Сообщение об ошибке")
                Return retFunction
            End If
        Catch ex As Exception
            retFunction = False
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & ControlChars.NewLine & strTemplateUVED & ControlChars.NewLine & ex.ToString, vbOKOnly + vbExclamation, "Сообщение об ошибке")
            Return retFunction
        End Try

        ' Стираем последний символ "\" в строке пути
        If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
        ' The name from MakeFileNameUVED is used both for the temp copy and for the saved letter.
        strFormatUVED = MakeFileNameUVED(intRowIndex)
        strTempFileWithPath = gPathTemp & "\" & strFormatUVED
        ' The full temp path is capped at 250 characters.
        If strTempFileWithPath.Trim.Length > 250 Then strTempFileWithPath = strTempFileWithPath.Substring(0, 250)

        Try
            ' Removes an earlier temp copy, ignoring errors. A locked file then makes the copy
            ' below fail.
            FileSystem.Kill(strTempFileWithPath)
        Catch ex As Exception
        End Try

        Try
            FileSystem.FileCopy(strTemplateUVED, strTempFileWithPath)
        Catch ex As Exception
            retFunction = False
            Beep()
            ' If the target still exists after a failed copy, the message suggests it is open for
            ' viewing and omits the exception text.
            If System.IO.File.Exists(strTempFileWithPath) Then
                MsgBox("Внимание!" & ControlChars.NewLine & "Возможно открыто уведомление на просмотр." & ControlChars.NewLine & ControlChars.NewLine & "Ошибка при копировании файла шаблона " & ControlChars.NewLine & strTemplateUVED & ControlChars.NewLine & "в каталог для временных файлов в файл " & ControlChars.NewLine & strTempFileWithPath, vbOKOnly + vbExclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " & ControlChars.NewLine & strTemplateUVED & ControlChars.NewLine & "в каталог для временных файлов в файл " & ControlChars.NewLine & strTempFileWithPath & ControlChars.NewLine & ex.ToString, vbOKOnly + vbExclamation, "Сообщение об ошибке")
            End If
            Return retFunction
        End Try

        ' Передаем в процедуру название и значение реквизита
        Set_Find_Replace_StuctArray(intRowIndex)
        intRes_FillT = 0
        ' A result of 0 means success. The table is filled only after a successful replacement.
        intRes_Repl = GALDELIX.ReplaceInWordDocStruct(strTempFileWithPath, aStructReplWord, True)
        '---------------
        If intRes_Repl = 0 Then
            Set_Find_FillTable_StuctArray(intRowIndex)
            intRes_FillT = GALDELIX.FillTableInWordDoc(strTempFileWithPath, aStructFillTableWord, True)
        End If

        ' Any non-zero result from the replacement or the table fill sends the row to the failure
        ' branch below.
        If intRes_Repl = 0 And intRes_FillT = 0 Then
            ' Печать уведомления
            If chkboxToPrint.Checked = True Then
                ' A print failure returns False without a message from here, and the temp file
                ' stays on disk.
                If GALDELIX.PrintWordDoc(strTempFileWithPath, True) <> 0 Then
                    retFunction = False
                    Return retFunction
                End If
            End If

            ' Сохранение в файл
            If chkboxToFile.Checked = True Then
                ' The letters folder gets the same trailing-backslash trim as the template folder.
                gPathLetters = TxtFilePath.Text
                If gPathLetters.Substring(gPathLetters.Length - 1, 1) = "\" Then gPathLetters = gPathLetters.Substring(0, gPathLetters.Length - 1)

                strLetterFile = gPathLetters & "\" & strFormatUVED
                ' сохранение будет пересохранением
                If strTempFileWithPath.Trim() <> strLetterFile.Trim() And rbtnDOC.Checked = True Then
                    Try
                        Try
                            ' The old letter is deleted first with errors ignored, so a locked
                            ' letter shows up as the copy error below.
                            FileSystem.Kill(strLetterFile)
                        Catch ex As Exception
                        End Try
                        FileSystem.FileCopy(strTempFileWithPath, strLetterFile)
                    Catch ex As Exception
                        retFunction = False
                        Beep()
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & ControlChars.NewLine & strTempFileWithPath & ControlChars.NewLine & "в каталог для писем и уведомлений в файл " & ControlChars.NewLine & strLetterFile & ControlChars.NewLine & ex.ToString, vbOKOnly + vbExclamation, "Сообщение об ошибке")
                        Return retFunction
                    End Try
                End If
                ' Сохранение в формате PDF
                If rbtnPDF.Checked = True Then
                    Dim NamePDF As String = strLetterFile.Trim

                    ' String.Replace is case-sensitive and replaces every ".DOC". For example,
                    ' "N1.DOC" becomes "N1.PDF", while a lower-case ".doc" is left unchanged.
                    NamePDF = NamePDF.Replace(".DOC", ".PDF")

                    ' A failed export shows a message and fails the row before logging.
                    If GALDELIX.ExportWordDocToPDF(strTempFileWithPath, True, NamePDF) <> 0 Then
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & ControlChars.NewLine & strTempFileWithPath & ControlChars.NewLine & "в каталог для писем и уведомлений в файл " & ControlChars.NewLine & NamePDF, vbOKOnly + vbExclamation, "Сообщение об ошибке")
                        retFunction = False
                        Return retFunction
                    End If

                End If

            End If

            ' Регистрация изменения статуса
            If chkboxToLog.Checked = True Then
                ' strLetterFile is set only when saving to a file is on. With saving off, an empty
                ' path is logged.
                Dim NamePDF As String = strLetterFile.Trim

                If rbtnPDF.Checked = True Then
                    NamePDF = NamePDF.Replace(".DOC", ".PDF")
                End If


                ' A non-zero log result fails the row. On success, the DATE_MAKE cell is set so
                ' the grid shows the new date without a reload.
                If WriteToLog(intRowIndex, NamePDF.Trim) <> 0 Then
                    retFunction = False
                    Return retFunction
                Else
                    ' Запись в гриде даты формирования
                    Me.GridDoc.Rows(intRowIndex).Cells("DATE_MAKE").Value = Date.Now()
                End If
            End If
        Else
            ' Reached when the placeholder replacement or the table fill returned non-zero.
            retFunction = False
            Return retFunction
        End If

        Try
            ' This cleanup is reached only on full success. Every early return leaves the temp
            ' file behind.
            ' A DOC letter written straight into the temp folder is that file, so it is kept.
            If rbtnDOC.Checked = False OrElse strTempFileWithPath.Trim() <> strLetterFile.Trim() Then FileSystem.Kill(strTempFileWithPath)
        Catch ex As Exception
        End Try

        retFunction = True
        Return retFunction
    End Function
    '-------------------------------------------------------------------------
    Private Sub SetFormDisabled()
        ' Disables the four setting groups together; SetFormEnabled re-enables exactly these four.
        GbTuner.Enabled = False
        GbUslOtbora.Enabled = False
        GbContent.Enabled = False
        GBTypeDoing.Enabled = False
    End Sub
    '-------------------------------------------------------------------------
    Private Sub SetFormEnabled()
        GbTuner.Enabled = True
        GbUslOtbora.Enabled = True
        GbContent.Enabled = True
        GBTypeDoing.Enabled = True
    End Sub
    '-------------------------------------------------------------------------
    Private Sub Preview()
        Dim intRes_Repl As Integer
        Dim intRes_FillT As Integer

        Dim strTemplateUVED As String
        Dim strTempFile As String
        Dim strTempDIR As String

        ' Nothing happens without a current row.
        If GridDoc.CurrentRowIndex < 0 Then Exit Sub

        strTemplateUVED = ""
        strTempFile = ""
        intRes_Repl = 0
        intRes_FillT = 0

        ' The template folder is checked for emptiness before the trailing-character Substring
        ' below reads its last character.
        If TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами уведомлений.", vbOKOnly + vbExclamation, Me.Text)
            BtnFolderTemplateBrowser.Focus()
            Exit Sub
        End If

        gPathTemplate = TxtTemplatePath.Text
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        strTemplateUVED = gPathTemplate & "\" & "TEMPLATE_UVED_VIOLATIONS_181I.DOC"

        Try
            If System.IO.File.Exists(strTemplateUVED) = False Then
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & ControlChars.NewLine & strTemplateUVED, vbOKOnly + vbExclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & ControlChars.NewLine & strTemplateUVED & ControlChars.NewLine & ex.ToString, vbOKOnly + vbExclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        ' Checked here so the Substring on the next path trim has at least one character.
        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Не найден каталог для временных файлов.", vbOKOnly + vbExclamation, "Сообщение об ошибке")
            Exit Sub
        End If

        ' Стираем последний символ "\" в строке пути
        If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)

        ' Создание в каталоге временных файлов дочерний каталог для просмотра
        Try
            ' The _Preview subfolder keeps preview files apart from the temp files made by the
            ' notice run. Creation errors are ignored, and the temp folder is used instead.
            If System.IO.Directory.Exists(gPathTemp & "\" & "_Preview") = False Then
                System.IO.Directory.CreateDirectory(gPathTemp & "\" & "_Preview")
            End If
        Catch ex As Exception
        End Try

        ' strDirPreview is assigned only when the folder exists; otherwise it keeps whatever value
        ' it already held.
        If System.IO.Directory.Exists(gPathTemp & "\" & "_Preview") Then
            strDirPreview = gPathTemp & "\" & "_Preview"
        End If

        ' Uses the preview folder when strDirPreview is non-empty, and falls back to the temp
        ' folder otherwise.
        strTempDIR = IIf(strDirPreview.Trim.Length > 0, strDirPreview, gPathTemp)

        strTempFile = MakeFileNameUVED(GridDoc.CurrentRowIndex)
        strTempFile = strTempDIR & "\" & strTempFile

        Try
            ' Deleting the old preview ignores errors. A file still open in a viewer makes the
            ' copy fail with the "already open" message.
            FileSystem.Kill(strTempFile)
        Catch ex As Exception
        End Try

        Try
            FileSystem.FileCopy(strTemplateUVED, strTempFile)
        Catch ex As Exception
            Beep()
            If System.IO.File.Exists(strTempFile) Then
                MsgBox("Внимание! Возможно уведомление уже открыто на просмотр." & ControlChars.NewLine & ControlChars.NewLine & "Ошибка при копировании файла шаблона " & ControlChars.NewLine & strTemplateUVED & ControlChars.NewLine & "в каталог для временных файлов в файл " & ControlChars.NewLine & strTempFile, vbOKOnly + vbExclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " & ControlChars.NewLine & strTemplateUVED & ControlChars.NewLine & "в каталог для временных файлов в файл " & ControlChars.NewLine & strTempFile & ControlChars.NewLine & ex.ToString, vbOKOnly + vbExclamation, "Сообщение об ошибке")
            End If
            Exit Sub
        End Try

        ' Передаем в процедуру название и значение реквизита
        Set_Find_Replace_StuctArray(GridDoc.CurrentRowIndex)

        intRes_Repl = 0
        intRes_Repl = GALDELIX.ReplaceInWordDocStruct(strTempFile, aStructReplWord, True)
        ' --------------
        If intRes_Repl = 0 Then
            Set_Find_FillTable_StuctArray(GridDoc.CurrentRowIndex)
            intRes_FillT = GALDELIX.FillTableInWordDoc(strTempFile, aStructFillTableWord, True)
        End If

        ' The viewer opens only when both the replacement and the table fill returned 0. Otherwise
        ' the preview ends with no message from here.
        If intRes_Repl = 0 And intRes_FillT = 0 Then
            ' Для просмотра сформированного документа запускаем ShowByViewerFromReestr
            VK.ShowByViewerFromReestr(strTempFile, Me.Handle, False)
        End If
    End Sub
    '----------------------------------------------------------------------------------
    Private Sub Set_Find_Replace_StuctArray(ByVal intRowIndex As Integer)
        Dim strTELEX As String
        Dim strPOST_ADRESS As String
        Dim strSERVICE_OFFICE As String
        Dim strNAMER As String
        Dim strNAMER_S As String
        Dim strINN As String
        Dim strKPP As String
        '--------
        ' Инициализируем переменную
        strTELEX = ""
        strPOST_ADRESS = ""
        strSERVICE_OFFICE = ""
        strNAMER = ""
        strNAMER_S = ""
        strINN = ""
        strKPP = ""
        ' Clears the array first, so a failure while reading the cells below leaves it empty
        ' rather than holding the previous row's values.
        ReDim aStructReplWord(0)
        '--------
        strTELEX = Me.GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
        strNAMER = Me.GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim
        strNAMER_S = Me.GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim
        strINN = Me.GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
        strKPP = Me.GridDoc.Rows(intRowIndex).Cells("KPP").FormattedValue.ToString.Trim
        strPOST_ADRESS = Me.GridDoc.Rows(intRowIndex).Cells("POST_ADRESS").FormattedValue.ToString.Trim
        strSERVICE_OFFICE = Me.GridDoc.Rows(intRowIndex).Cells("SERVICE_OFFICE").FormattedValue.ToString.Trim
        '--------
        ' Инициализируем массив
        ReDim aStructReplWord(0)
        ' ReDim (20) allocates 21 elements, and the placeholders below fill indices 0 through 19.
        ReDim aStructReplWord(20)

        ' FindString is the literal bracketed text in the template, and ReplString is the text
        ' that replaces it.
        aStructReplWord(0).FindString = "[полное наименование банка]"
        aStructReplWord(0).ReplString = gBankName.Trim
        aStructReplWord(1).FindString = "[краткое наименование банка]"
        aStructReplWord(1).ReplString = gBankName_S.Trim
        aStructReplWord(2).FindString = "[международное наименование банка]"
        aStructReplWord(2).ReplString = gBankName_F.Trim
        aStructReplWord(3).FindString = "[обслуживающий офис банка]"
        aStructReplWord(3).ReplString = strSERVICE_OFFICE
        aStructReplWord(4).FindString = "[юридический адрес банка]"
        aStructReplWord(4).ReplString = gBankAdres.Trim
        aStructReplWord(5).FindString = "[почтовый адрес банка]"
        aStructReplWord(5).ReplString = gBankPostAdres.Trim
        aStructReplWord(6).FindString = "[полное наименование клиента]"
        aStructReplWord(6).ReplString = strNAMER
        aStructReplWord(7).FindString = "[краткое наименование клиента]"
        aStructReplWord(7).ReplString = strNAMER_S
        aStructReplWord(8).FindString = "[базовый идентификатор клиента]"
        aStructReplWord(8).ReplString = strTELEX
        aStructReplWord(9).FindString = "[ИНН клиента]"
        aStructReplWord(9).ReplString = strINN
        aStructReplWord(10).FindString = "[КПП клиента]"
        aStructReplWord(10).ReplString = strKPP
        aStructReplWord(11).FindString = "[почтовый адрес клиента]"
        aStructReplWord(11).ReplString = strPOST_ADRESS
        aStructReplWord(12).FindString = "[месяц отчетного периода]"
        ' Uses the month combo's display text, not the two-digit number that FillGrid sends to the
        ' query.
        aStructReplWord(12).ReplString = Me.cmbMonth.Text.Trim
        aStructReplWord(13).FindString = "[год отчетного периода]"
        aStructReplWord(13).ReplString = Me.cmbYear.Text.Trim
        aStructReplWord(14).FindString = "[ответственное лицо, сформировавшее уведомление]"
        aStructReplWord(14).ReplString = Me.TxtFIO.Text.Trim
        aStructReplWord(15).FindString = "[должность ответственного лица, сформировавшего уведомление]"
        aStructReplWord(15).ReplString = Me.TxtDOLGNOST.Text.Trim
        aStructReplWord(16).FindString = "[дата формирования уведомления]"
        ' The notice date comes from the text box, unlike the DATE_MAKE grid cell, which is set to
        ' the current time after logging.
        aStructReplWord(16).ReplString = Me.TxtDATE_MAKE.Text.Trim
        aStructReplWord(17).FindString = "[текущая дата]"
        ' The current-date placeholder uses gBaseDate, not the system clock, with day and month
        ' padded to two digits.
        aStructReplWord(17).ReplString = Format(gBaseDate, "dd.MM.yyyy")
        aStructReplWord(18).FindString = "[контактный телефон]"
        aStructReplWord(18).ReplString = Me.txtTELEFON.Text.Trim
        aStructReplWord(19).FindString = "[декада отчетного периода]"
        aStructReplWord(19).ReplString = Me.cmbDecade.Text.Trim

    End Sub
    '--------------------------------------------------------------------------
End Class

' Loads the notice grid from a stored procedure using the form's filter controls, then builds Word
' notices from a template for grid rows. FillGrid fills GridDoc and sets GridDocCount, the
' row-count label and the button states. MakeUVED_RUB walks the chosen rows and calls
' MakeUVED_RUB_SELECTED for each one. That function copies the template into the temp folder,
' fills its placeholders and payment table, then may print, save as DOC or PDF and log. Preview
' runs the same fill for the current row into a preview folder and opens the result in a viewer.
' The Common path globals are rewritten without a trailing backslash each time they are used.
Imports System.Text
Imports System.Xml.Serialization
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Runtime.InteropServices
Imports BCCAS
Imports BCCAS.Data

Partial Public Class FrmUVED_ALL_RUB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the selection procedure with the current filter values and rebinds GridDoc.
    ''' pFlagShowMsg = True suppresses the "nothing found" message box.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)

        Try
            LbCount.Text = ""
            LbNAMER.Text = ""
            GridDocCount = 0

            ' RESIDENTS-ID
            Dim l_RESIDENT_ID As Integer = 0

            ' статус уведомления = выгружено / выгружено и не принято / не выгружено
            Dim l_STATUS_UVED As Short = 0

            ' Combo item 0 means all residents, so item n maps to DS_Residents row n - 1 (item 3
            ' reads row 2). An ID left at 0 is sent as DBNull.
            If cmbResidents.SelectedIndex > 0 Then
                l_RESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))
            End If

            ' Any index other than 1 or 2 leaves the status at 0, which the procedure treats as
            ' "not exported".
            Select Case CmbStatusUved.SelectedIndex ' Get
                Case 1
                    l_STATUS_UVED = 1 ' =1 - "выгружено"

                Case 2
                    l_STATUS_UVED = 2 ' = 2 - "выгружено и не принято"
            End Select

            Dim l_cmdQuery As SqlCommand = Current.Sql.NewSqlCommand("dbo.OPLATA_SELECT_UVED_ALL_RUB", System.Data.CommandType.StoredProcedure)
            With l_cmdQuery.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)                          ' ИД ф-ла
                .AddWithValue("@RESIDENT_ID", IIf(l_RESIDENT_ID > 0, l_RESIDENT_ID, DBNull.Value))  ' ИД резидента
                ' An empty box sends DBNull, so that bound is open; otherwise the text must match
                ' dd.MM.yyyy (for example "05.03.2021" becomes 5 March 2021).
                .AddWithValue("@D_REFER_BEG", If(txtD_REFER_BEG.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(txtD_REFER_BEG.Text.Trim, "dd.MM.yyyy")), DBNull.Value)) ' Дата обращ. клиента (С)
                .AddWithValue("@D_REFER_END", If(txtD_REFER_END.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(txtD_REFER_END.Text.Trim, "dd.MM.yyyy")), DBNull.Value)) ' Дата обращ. клиента (По)
                .AddWithValue("@STATUS_UVED", l_STATUS_UVED)                        ' статус "уведомления" ( =1 - "выгружено" / = 2 - "выгружено и не принято" / = 0 - "не выгружено")

                ' The three check boxes send 1 when checked and DBNull, not 0, when unchecked.
                .AddWithValue("@FLAG_NO_PS", If(chkbBezPS.Checked, CObj(1), DBNull.Value)) ' 1 - паспортные данные не заполнены ?

                .AddWithValue("@FLAG_NO_KODOP", If(chkbBezKODOP.Checked, CObj(1), DBNull.Value)) ' Код операции = "21010" или "21015" ?

                .AddWithValue("@FLAG_MORE_6M", If(chkMore6M.Checked, CObj(1), DBNull.Value))  ' 1 - включая операции  >  6 млн.руб ?

                .AddWithValue("@PR_REZ", CInt(PR_REZ))  '1 - ищем в STATUS=1 (РЕЗИДЕНТЫ), 0 - не ищем
                .AddWithValue("@PR_NOTREZ", CInt(PR_NOTREZ)) '1 - ищем в STATUS=2 (НЕРЕЗИДЕНТЫ),0 - не ищем
                .AddWithValue("@TYPE_B", CInt(TYPE_B)) '%_B= 0 - искать созданные автоматически; = 1 - не искать автоматически созданные + искать созданные вручную
                .AddWithValue("@TYPE_F", CInt(TYPE_F)) '%_F= 0 - искать с признаком creator_number=11; = 1 - искать с признаком creator_number<>11
                .AddWithValue("@TYPE_I", CInt(TYPE_I)) '%_I= 0 - не искать загруженные по интернету; = 1 - искать загруженные по интернету + обычные
                .AddWithValue("@TYPE_P", CInt(TYPE_P)) '%_P= 0 - не искать загруженные из Парус; = 1 - искать загруженные из Парус + обычные
                .AddWithValue("@TYPE_U", CInt(TYPE_U)) '%_U= 0 - не искать загруженные из УРМ МБ; = 1 - искать загруженные из УРМ МБ + обычные

                .AddWithValue("@UID", Current.User.UID)                             ' ИД пользователя
                .AddWithValue("@REPORT_NAME", IIf(NameReport.Trim.Length > 0, NameReport.Trim.ToUpper, DBNull.Value))    'Имя отчета
            End With

            Dim qInfoQuery As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(l_cmdQuery)
            ' On failure the sub exits before touching the grid, so the rows from the previous
            ' load stay visible; the Finally block still closes the connection.
            If qInfoQuery.Status <> Security.ExecuteCommandStatus.Success Then
                Message.Error("Произошла ошибка при считывании информации из базы данных.", qInfoQuery.[Error], Me.Text)
                Exit Sub
            End If

            GridDoc.UpdateDataSource(qInfoQuery.DT)
            GridDocCount = GridDoc.RowCount

            ' Shows current position over total: 12 rows with the first one current gives "1 /
            ' 12", and an empty result gives "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            LbNAMER.Text = ""
            If GridDocCount > 0 Then
                ' IIf evaluates all of its arguments, including CurrentRow inside the nested call,
                ' so only the enclosing If keeps this line from running on an empty grid.
                LbNAMER.Text = IIf(GridDocCount = 0, "", IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells.Item("NAMER").FormattedValue.ToString))
            End If

            If GridDocCount > 0 Then
                btnPreview.Enabled = True
                btnMake.Enabled = True
            Else
                btnPreview.Enabled = False
                btnMake.Enabled = False
                ' The message appears only when pFlagShowMsg is False.
                If pFlagShowMsg = False Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                End If
            End If

            ' Checked after the row-count branch, so an audit user never gets the generate button,
            ' even when rows were found.
            If Current.User.IsAUDIT Then
                btnMake.Enabled = False
            End If

            Exit Sub

        Catch ex As Exception
            Common.MsgError("Ошибка при отборе Клиентов." & Chr(13) & Chr(10) & ex.ToString, Me.Text)

        Finally
            ' Runs after a normal finish, after the early Exit Sub on a query error, and after an
            ' exception.
            Common.gConString.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Generates one notice per chosen row and reports the totals. It does nothing when the grid is
    ''' empty.
    ''' </summary>
    Private Sub MakeUVED_RUB()

        If GridDocCount > 0 Then
            Dim intCountOK As Integer = 0
            Dim intCountER As Integer = 0
            Dim intCountCurRowID As Integer = 0
            Dim strResult As String = ""

            If Common.gPathTemp.Trim.Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If

            LbNAMER.Visible = False
            ProgressBar1.Visible = True
            ProgressBar1.Value = 0
            ProgressBar1.Minimum = 0
            ' The bar counts chosen rows and advances by one per row before that row is processed.
            ProgressBar1.Maximum = GridDoc.ChosenRows.Count

            intCountOK = 0
            intCountER = 0
            ' The current row index is saved so it can be restored after the chosen marks are
            ' cleared at the end.
            intCountCurRowID = GridDoc.CurrentRowIndex

            ' The chosen list is read before the current row is un-chosen on the next line. The
            ' loop then works on the Index values taken from this list.
            Dim aSelectedRows As List(Of DataGridViewRow) = GridDoc.ChosenRows
            Dim i As Integer = 0
            GridDoc.ChooseRow(GridDoc.CurrentRowIndex, False)
            While i < aSelectedRows.Count
                ProgressBar1.Value = ProgressBar1.Value + 1
                LbCount.Text = ProgressBar1.Value.ToString + " / " + ProgressBar1.Maximum.ToString
                ' Lets the progress bar and counter repaint between rows, since each row runs Word
                ' operations on this thread.
                System.Windows.Forms.Application.DoEvents()

                ' запрос на изменение параметров выполнения запроса
                If MakeUVED_RUB_SELECTED(aSelectedRows(i).Index) Then
                    intCountOK = intCountOK + 1
                Else
                    intCountER = intCountER + 1
                    ' Cancel stops the loop. Rows not yet reached count as neither success nor
                    ' error.
                    If MsgBox("Продолжить формирование уведомлений ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) <> MsgBoxResult.Ok Then
                        Exit While
                    End If
                End If

                i = i + 1 ' увеличение счетчика цикла
            End While

            ProgressBar1.Value = 0
            ProgressBar1.Visible = False

            GridDoc.ChooseAllRows(False)
            GridDoc.SetCurrentRow(intCountCurRowID)
            LbNAMER.Visible = True

            ' Example: 5 chosen rows, 3 succeed, then the fourth fails and the user cancels. The
            ' report says 3 formed and 1 failed, and the fifth row is not counted.
            If intCountOK = 0 Then
                strResult = "Формирование Уведомлений о поступлениях валюты РФ не выполнено."
            Else
                strResult = "Формирование Уведомлений о поступлениях валюты РФ выполнено." & vbNewLine & vbNewLine & _
                            "Успешно сформировано уведомлений: " & intCountOK.ToString
                If intCountER > 0 Then
                    strResult = strResult & vbNewLine & _
                                "Не сформировано уведомлений из-за ошибок: " & intCountER.ToString
                End If
            End If
            Beep()
            MsgBox(strResult, MsgBoxStyle.Information, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Builds the notice for one grid row and returns True only when every requested step succeeds.
    ''' Each Exit Function returns the default False of the unassigned function value; x_Result is
    ''' used only by the final Return.
    ''' </summary>
    Private Function MakeUVED_RUB_SELECTED(ByVal intRowIndex As Integer) As Boolean

        Dim x_Result As Boolean = False
        Dim sSrcFileName As String = ""
        Dim sDstFileName As String = ""
        Dim sXFileName As String = ""
        Dim sDestFileName As String = ""

        Common.gPathTemplate = TxtTemplatePath.Text
        ' The template path must be non-empty, because Substring(Length - 1, 1) on an empty string
        ' throws, and nothing here catches it.
        If Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\" Then
            Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
        End If
        sSrcFileName = Common.gPathTemplate & "\TEMPLATE_UVED_ALL_RUB_181I.DOC"
        Try
            If Not System.IO.File.Exists(sSrcFileName) Then
                x_Result = False
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbNewLine & sSrcFileName, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Function
            End If

        Catch ex As Exception
            x_Result = False
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbNewLine & sSrcFileName & vbNewLine & ex.ToString, _
                                                                MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try

        If Common.gPathTemp.Substring(Common.gPathTemp.Length - 1, 1) = "\" Then
            Common.gPathTemp = Common.gPathTemp.Substring(0, Common.gPathTemp.Length - 1)
        End If
        sXFileName = MakeFileNameUVED(intRowIndex)
        sDstFileName = Common.gPathTemp + "\" + sXFileName
        ' Cuts the full path to its first 250 characters, which can drop the file extension of a
        ' very long name.
        If sDstFileName.Trim.Length > 250 Then
            sDstFileName = sDstFileName.Substring(0, 250)
        End If

        ' удалить файл в папке временных файлов, если он там есть
        Try
            ' Kill throws when the file is missing, so the error is ignored. A locked file is
            ' reported instead by the copy step below.
            Kill(sDstFileName)

        Catch ex As Exception
            ' 27.03.2020

        End Try

        Try
            FileCopy(sSrcFileName, sDstFileName)

        Catch ex As Exception
            x_Result = False
            Beep()
            ' If the old copy still exists after the Kill attempt, it was probably held open,
            ' which is why this message mentions a notice open for viewing.
            If System.IO.File.Exists(sDstFileName) Then
                MsgBox("Внимание!" & vbNewLine & _
                       "Возможно открыто уведомление на просмотр." & vbNewLine & vbNewLine & _
                       "Ошибка при копировании файла шаблона " & vbNewLine & sSrcFileName & vbNewLine & _
                       "в каталог для временных файлов в файл " & vbNewLine & sDstFileName, _
                       MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & sSrcFileName & vbNewLine & _
                       "в каталог для временных файлов в файл " & vbNewLine & sDstFileName & vbNewLine & _
                       ex.ToString, _
                       MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
            Exit Function
        End Try

        ' Fills aStructReplWord for this row; ReplaceInWordDocStruct reads that array, so the two
        ' calls must stay in this order.
        Set_Find_Replace_StuctArray(intRowIndex)
        ' A return of 0 means the placeholders were replaced. Any other value fails the row, and
        ' the filled temp copy is left where it is.
        If GALDELIX.ReplaceInWordDocStruct(sDstFileName, aStructReplWord, True) = 0 Then
            If Set_OPL_Table(sDstFileName, intRowIndex) Then
                ' печать полученных документов
                If chkboxToPrint.Checked Then
                    If GALDELIX.PrintWordDoc(sDstFileName, True) <> 0 Then
                        x_Result = False
                        Exit Function
                    End If
                End If

                If chkboxToFile.Checked Then
                    Common.gPathLetters = TxtFilePath.Text
                    If Common.gPathLetters.Substring(Common.gPathLetters.Length - 1, 1) = "\" Then
                        Common.gPathLetters = Common.gPathLetters.Substring(0, Common.gPathLetters.Length - 1)
                    End If
                    ' The output keeps the temp file's name and goes into the letters folder.
                    sDestFileName = Common.gPathLetters + "\" + sXFileName
                    ' копирование файла из каталога временных файлов в каталог файлов уведомлений
                    If sDstFileName.Trim = sDestFileName.Trim Then
                        ' не копируем, так как просматриваем отчет из каталога уведомлений (если копировать - не случится обновления)
                    Else
                        ' In DOC mode the old output is deleted first, and any delete error is
                        ' ignored, so FileCopy can overwrite it.
                        If rbtnDOC.Checked = True Then
                            Try
                                '  удаляем файл в каталоге писем уведомлений
                                Try
                                    Kill(sDestFileName)
                                Catch ex As Exception

                                End Try

                                FileCopy(sDstFileName, sDestFileName)

                            Catch ex As Exception
                                x_Result = False
                                Beep()
                                MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbNewLine & _
                                       sDstFileName & vbNewLine & _
                                       "в каталог для писем и уведомлений в файл " & vbNewLine & _
                                       sDestFileName & vbNewLine & _
                                       ex.ToString, _
                                       MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                Exit Function
                            End Try
                        End If
                    End If

                    'ДЕЛАЕМ КОПИЮ В ПФД отчета уведомления в файл .PDF
                    If rbtnPDF.Checked = True Then
                        Dim l_PDF_FILE As String
                        l_PDF_FILE = sDestFileName.Trim
                        ' Replace is case-sensitive and changes every ".DOC" in the path, for
                        ' example "C:\Out\N1.DOC" becomes "C:\Out\N1.PDF". The export reads the
                        ' filled temp DOC, not the copied file.
                        l_PDF_FILE = l_PDF_FILE.Replace(".DOC", ".PDF")
                        ' A failed PDF export shows a message and fails the row before it is logged.
                        If GALDELIX.ExportWordDocToPDF(sDstFileName, True, l_PDF_FILE) <> 0 Then
                            MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbNewLine & _
                                  sDstFileName & vbNewLine & _
                                  "в каталог для писем и уведомлений в файл " & vbNewLine & _
                                  l_PDF_FILE, _
                                  MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            x_Result = False
                            Exit Function
                        End If
                    End If
                End If

                If chkboxToLog.Checked Then
                    Dim l_LOG_DOC As String = sDestFileName.Trim
                    ' The log records the name of the file actually produced: the PDF name in PDF
                    ' mode, otherwise the DOC name.
                    If rbtnPDF.Checked = True Then
                        l_LOG_DOC = l_LOG_DOC.Replace(".DOC", ".PDF")
                    End If
                    ' When the log write succeeds, DATE_MAKE is set in the grid so the row shows
                    ' its new generation time without a reload.
                    If WriteToLog(intRowIndex, l_LOG_DOC.Trim) = False Then
                        x_Result = False
                        Exit Function

                    Else
                        ' копируем дату обновления в отчете
                        GridDoc.Rows(intRowIndex).Cells.Item("DATE_MAKE").Value = Date.Now

                    End If
                End If
            Else
                x_Result = False
                Exit Function
            End If

        Else
            x_Result = False
            Exit Function

        End If

        ' 27.03.2020 - удалить файл в папке временных файлов, если он там есть
        Try
            ' The temp copy is deleted unless it is itself the saved DOC output, which happens
            ' when the temp and letters paths are the same. Only the success path reaches this
            ' step.
            If Not (chkboxToFile.Checked AndAlso rbtnDOC.Checked AndAlso sDstFileName.Trim = sDestFileName.Trim) Then
                Kill(sDstFileName)
            End If
        Catch ex As Exception
        End Try
        x_Result = True
        Return x_Result

    End Function

    ''' <summary>
    ''' Locks the four option group boxes together; SetFormEnabled reverses exactly the same set.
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
    ''' Builds the notice for the current row only and opens it in the viewer, with no printing,
    ''' saving or logging.
    ''' </summary>
    Private Sub Preview()

        If GridDoc.CurrentRowIndex >= 0 Then
            Dim sSrcFileName As String = ""
            Dim sDstFileName As String = ""

            ' This empty-path check protects the Substring call below, which would throw on an
            ' empty string.
            If TxtTemplatePath.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан каталог с шаблонами уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
                BtnFolderTemplateBrowser.Focus()
                Exit Sub
            End If

            Common.gPathTemplate = TxtTemplatePath.Text
            If Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\" Then
                Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
            End If
            sSrcFileName = Common.gPathTemplate + "\TEMPLATE_UVED_ALL_RUB_181I.DOC"
            Try
                If Not System.IO.File.Exists(sSrcFileName) Then
                    Beep()
                    MsgBox("Не найден файл с шаблоном уведомления:" & vbNewLine & sSrcFileName, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End If

            Catch ex As Exception
                Beep()
                MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbNewLine & sSrcFileName & vbNewLine & ex.ToString, _
                                                                    MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End Try

            If Common.gPathTemp.Trim.Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
            If Common.gPathTemp.Substring(Common.gPathTemp.Length - 1, 1) = "\" Then
                Common.gPathTemp = Common.gPathTemp.Substring(0, Common.gPathTemp.Length - 1)
            End If

            Try
                ' Errors while creating the folder are ignored; the Exists check that follows
                ' decides whether it can be used.
                If Not System.IO.Directory.Exists(Common.gPathTemp & "\_Preview") Then
                    System.IO.Directory.CreateDirectory(Common.gPathTemp & "\_Preview")
                End If
            Catch ex As Exception
            End Try
            If System.IO.Directory.Exists(Common.gPathTemp & "\_Preview") Then
                ' strDirPreview is a form-level field, so it keeps the preview folder found on
                ' earlier calls even if the folder cannot be confirmed this time.
                strDirPreview = Common.gPathTemp & "\_Preview"
            End If

            ' Falls back to the temp root when no preview folder has ever been found.
            Dim strPreviewDir As String = IIf(strDirPreview.Trim.Length > 0, strDirPreview, Common.gPathTemp)

            sDstFileName = MakeFileNameUVED(GridDoc.CurrentRowIndex)
            sDstFileName = strPreviewDir + "\" + sDstFileName

            Try
                ' Clears an earlier preview of the same row. If that file is still open, the copy
                ' below fails and reports it.
                Kill(sDstFileName)

            Catch ex As Exception

            End Try

            Try
                FileCopy(sSrcFileName, sDstFileName)

            Catch ex As Exception
                Beep()
                If System.IO.File.Exists(sDstFileName) Then
                    MsgBox("Внимание! Возможно уведомление уже открыто на просмотр." & vbNewLine & vbNewLine & _
                            "Ошибка при копировании файла шаблона " & vbNewLine & sSrcFileName & vbNewLine & _
                            "в каталог для временных файлов в файл " & vbNewLine & sDstFileName, _
                            MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Else
                    MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & sSrcFileName & vbNewLine & _
                            "в каталог для временных файлов в файл " & vbNewLine & sDstFileName & vbNewLine & _
                            ex.ToString, _
                            MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
                Exit Sub
            End Try

            Set_Find_Replace_StuctArray(GridDoc.CurrentRowIndex)
            If GALDELIX.ReplaceInWordDocStruct(sDstFileName, aStructReplWord, True) = 0 Then
                If Set_OPL_Table(sDstFileName, GridDoc.CurrentRowIndex) Then
                    ' The preview file is not deleted afterwards, because the viewer opens it from
                    ' this path.
                    VK.ShowByViewerFromReestr(sDstFileName, Me.Handle, False) 'просмотр 
                End If
            End If
        End If

    End Sub

End Class

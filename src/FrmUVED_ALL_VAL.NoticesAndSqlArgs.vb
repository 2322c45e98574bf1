' Builds notices about foreign-currency receipts from a Word template, either in batch for the
' rows chosen in GridDoc or as a single preview of the current row. The batch loop in MakeUVED_VAL
' calls MakeUVED_VAL_SELECTED once per chosen row. That function copies the template into the temp
' folder, replaces its tags through Set_Find_Replace_StuctArray and ReplaceInWordDocStruct, then
' fills the payment table with Set_OPL_Table before any printing, saving or logging. Preview runs
' the same fill steps into a _Preview subfolder and opens the result in a viewer. Set_OPL_Table
' queries a stored procedure with the form's filter values, and SqlArgValue turns blank or "NULL"
' text into database nulls.
Partial Public Class FrmUVED_ALL_VAL
    Inherits System.Windows.Forms.Form

#Region " Объявление переменных "

#End Region

    ''' <summary>
    ''' Drives the batch over the chosen grid rows, counting successes and failures, and reports
    ''' both counts in one closing message.
    ''' </summary>
    Private Sub MakeUVED_VAL()

        ' With no rows in the grid the method exits quietly, without any message.
        If Me.GridDocCount <= 0 Then Exit Sub

        Dim Icnt As Integer = 0
        Dim Icnt_Error As Integer = 0
        Dim i As Integer = 0
        Dim mess As String = ""
        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return
        End If

        Me.LbNAMER.Visible = False
        Me.ProgressBar1.Visible = True
        Me.ProgressBar1.Value = 0
        Me.ProgressBar1.Minimum = 0
        ' The bar's maximum is the chosen-row count taken before the current row is unchosen
        ' below, and each pass adds one to it.
        Me.ProgressBar1.Maximum = GridDoc.ChosenRows.Count
        Icnt = 0
        Icnt_Error = 0
        ' Remembers the current row so that it can be restored at the end, after all choices are
        ' cleared.
        i = GridDoc.CurrentRowIndex
        With Me.GridDoc.ChosenRows
            Dim rowNumber As Integer = 0
            ' The current row is unchosen first, and .Count is read again on every pass, so the
            ' loop covers only the rows still chosen after this.
            GridDoc.ChooseRow(GridDoc.CurrentRowIndex, False)
            Do While rowNumber < .Count
                ProgressBar1.Value = ProgressBar1.Value + 1
                LbCount.Text = ProgressBar1.Value.ToString + " / " + ProgressBar1.Maximum.ToString()
                ' Lets the progress bar and counter label repaint between rows, because each row
                ' can take a while.
                System.Windows.Forms.Application.DoEvents()

                ' .Item(rowNumber).Index turns a position in the chosen list into the grid row
                ' index that the per-row function expects.
                If MakeUVED_VAL_SELECTED(.Item(rowNumber).Index) = True Then
                    Icnt += 1
                Else
                    Icnt_Error += 1
                    ' Cancel stops the batch, and the rows left unprocessed are counted neither as
                    ' successes nor as errors.
                    If MsgBox("Продолжить формирование уведомлений ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Text) <> MsgBoxResult.Ok Then Exit Do
                End If
                rowNumber += 1
            Loop
        End With
        Me.ProgressBar1.Value = 0
        Me.ProgressBar1.Visible = False
        ' Every choice is cleared whatever the outcome, so failed rows have to be chosen again to
        ' retry them.
        GridDoc.ChooseAllRows(False)
        GridDoc.SetCurrentRow(i)
        Me.LbNAMER.Visible = True

        ' Example: 3 successes and 1 failure give the "done" text with 3, plus a second line
        ' reporting 1 failure; 0 successes give only the "not done" text.
        If Icnt = 0 Then
            mess = "Формирование Уведомлений о поступлениях иностранной валюты не выполнено."

        Else
            mess = "Формирование Уведомлений о поступлениях иностранной валюты выполнено." & ControlChars.CrLf & ControlChars.CrLf & _
                   "Успешно сформировано уведомлений: " & Icnt.ToString

            If Icnt_Error > 0 Then mess &= ControlChars.CrLf & "Не сформировано уведомлений из-за ошибок: " & Icnt_Error.ToString
        End If

        Beep()
        MsgBox(mess, MsgBoxStyle.Information, Me.Text)

    End Sub

    ''' <summary>
    ''' Returns True only when the tag fill, the payment table and every enabled output (print,
    ''' file, log) all succeed, and False at the first failing step.
    ''' </summary>
    Private Function MakeUVED_VAL_SELECTED(ByVal intRowIndex As Integer) As Boolean

        ' The result stays False unless the last line of the success path is reached.
        MakeUVED_VAL_SELECTED = False

        '--- Шаблон
        Dim strPatternPathName As String = ""
        Dim strFileName As String = ""
        Dim strTempFilePathName As String = ""
        Dim strFilePathName As String = ""

        gPathTemplate = TxtTemplatePath.Text

        ' Dropping a trailing backslash makes "C:\T\" and "C:\T" produce the same joined path.
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If

        ' The template file name is fixed, so the template folder must contain exactly this file.
        strPatternPathName = gPathTemplate & "\" & "TEMPLATE_UVED_ALL_VAL_181I.DOC"
        Try

            If System.IO.File.Exists(strPatternPathName) = False Then
                MakeUVED_VAL_SELECTED = False
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" + vbCrLf + strPatternPathName, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Function
            End If
        Catch ex As Exception

            MakeUVED_VAL_SELECTED = False
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" + vbCrLf + strPatternPathName + vbCrLf + ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try


        If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then
            gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
        End If

        ' The same file name is reused later for the destination folder, so the temp copy and the
        ' saved copy share one name.
        strFileName = MakeFileNameUVED(intRowIndex)

        strTempFilePathName = gPathTemp & "\" & strFileName
        ' The temp path is capped at 250 characters; for example, a 260-character path keeps only
        ' its first 250.
        If strTempFilePathName.Trim().Length > 250 Then
            strTempFilePathName = strTempFilePathName.Substring(0, 250)
        End If

        Try
            ' Removes any earlier copy of the same notice, and errors are ignored so that a locked
            ' or missing file surfaces in the copy step instead.
            Kill(strTempFilePathName)
        Catch ex As Exception
        End Try


        Try
            FileCopy(strPatternPathName, strTempFilePathName)
        Catch ex As Exception
            MakeUVED_VAL_SELECTED = False
            Beep()
            ' If the file is still there after a failed copy, the delete above also failed, so the
            ' message suggests the notice is open and leaves out the exception text.
            If System.IO.File.Exists(strTempFilePathName) Then
                MsgBox( _
                                  "Внимание!" & vbCrLf & _
                                  "Возможно открыто уведомление на просмотр." & vbCrLf + vbCrLf + _
                                  "Ошибка при копировании файла шаблона " + vbCrLf + _
                                  strPatternPathName + vbCrLf + _
                                  "в каталог для временных файлов в файл " + vbCrLf + _
                                  strTempFilePathName, MsgBoxStyle.Exclamation, "Сообщение об ошибке")

            Else
                MsgBox( _
                        "Ошибка при копировании файла шаблона " + vbCrLf + _
                        strPatternPathName + vbCrLf + _
                        "в каталог для временных файлов в файл " + vbCrLf + _
                        strTempFilePathName + vbCrLf + ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")

            End If

            Exit Function
        End Try

        ' The replacement array is prepared for this row right before aStructReplWord is passed to
        ' the tag replacement.
        Set_Find_Replace_StuctArray(intRowIndex)

        ' ReplaceInWordDocStruct returns 0 on success, and AndAlso means the payment table is
        ' built only after the tags were replaced.
        If ReplaceInWordDocStruct(strTempFilePathName, aStructReplWord, True) = 0 _
            AndAlso Set_OPL_Table(strTempFilePathName, intRowIndex) Then

            If chkboxToPrint.Checked Then
                ' A nonzero result from printing fails the row without a message here and skips
                ' the saving and logging steps.
                If PrintWordDoc(strTempFilePathName, True) <> 0 Then
                    MakeUVED_VAL_SELECTED = False
                    Exit Function
                End If
            End If

            If chkboxToFile.Checked Then

                ' The destination folder is read from the form on every row, so it is trimmed of a
                ' trailing backslash the same way as the template path.
                gPathLetters = TxtFilePath.Text

                If gPathLetters.Substring(gPathLetters.Length - 1, 1) = "\" Then
                    gPathLetters = gPathLetters.Substring(0, gPathLetters.Length - 1)
                End If

                strFilePathName = gPathLetters & "\" & strFileName

                ' The DOC copy is skipped when the destination equals the temp path, since the
                ' file is already in place; And evaluates both sides.
                If strTempFilePathName.Trim() <> strFilePathName.Trim() And rbtnDOC.Checked Then
                    Try
                        Try
                            ' Removes an earlier saved notice of the same name; a failure here is
                            ' ignored, and the copy below reports it.
                            Kill(strFilePathName)
                        Catch ex As Exception
                        End Try

                        FileCopy(strTempFilePathName, strFilePathName)
                    Catch ex As Exception
                        MakeUVED_VAL_SELECTED = False
                        Beep()
                        MsgBox( _
                                "Ошибка при копировании из каталога временных файлов файла " + vbCrLf + _
                                strTempFilePathName + vbCrLf + _
                                "в каталог для писем и уведомлений в файл " + vbCrLf + _
                                strFilePathName + vbCrLf + ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")

                        Exit Function
                    End Try

                End If

                ' The PDF name comes from replacing ".DOC" with ".PDF", which is case-sensitive:
                ' "X.DOC" becomes "X.PDF", while "x.doc" is left unchanged.
                If rbtnPDF.Checked Then
                    Dim strFilePathNameExport = strFilePathName.Trim()
                    strFilePathNameExport = strFilePathNameExport.Replace(".DOC", ".PDF")
                    ' A failed PDF export shows a message and fails the row before any log entry
                    ' is written.
                    If ExportWordDocToPDF(strTempFilePathName, True, strFilePathNameExport) <> 0 Then
                        MakeUVED_VAL_SELECTED = False
                        Beep()
                        MsgBox( _
                                "Ошибка при копировании из каталога временных файлов файла " + vbCrLf + _
                                strTempFilePathName + vbCrLf + _
                                "в каталог для писем и уведомлений в файл " + vbCrLf + _
                                strFilePathNameExport, MsgBoxStyle.Exclamation, "Сообщение об ошибке")

                        Exit Function
                    End If
                End If

            End If

            If chkboxToLog.Checked Then

                ' strFilePathName is set only inside the save-to-file branch, so with saving off
                ' the log receives an empty path.
                Dim strFilePathNameLog = strFilePathName.Trim()

                If rbtnPDF.Checked Then
                    strFilePathNameLog = strFilePathNameLog.Replace(".DOC", ".PDF")
                End If

                If WriteToLog(intRowIndex, strFilePathNameLog.Trim()) = False Then
                    MakeUVED_VAL_SELECTED = False
                    Exit Function
                Else
                    ' The grid's DATE_MAKE cell is stamped only after the log write has succeeded.
                    GridDoc.Rows(intRowIndex).Cells("DATE_MAKE").Value = DateTime.Now
                End If

            End If

        Else
            ' The tag replacement or the table step failed; any message comes from those calls.
            MakeUVED_VAL_SELECTED = False
            Exit Function
        End If

        ' The temp copy is removed only on this success path; it is no longer needed once printed,
        ' saved and logged. A DOC saved into the temp folder itself is the notice, so it stays.
        Try
            If Not (chkboxToFile.Checked AndAlso rbtnDOC.Checked AndAlso strTempFilePathName.Trim = strFilePathName.Trim) Then
                Kill(strTempFilePathName)
            End If
        Catch ex As Exception
        End Try


        ' Reached only after every enabled step has passed and the temp copy has been handled.
        MakeUVED_VAL_SELECTED = True

    End Function

    ''' <summary>
    ''' Disables the four settings group boxes; SetFormEnabled below is its exact counterpart.
    ''' </summary>
    Private Sub SetFormDisabled()
        Me.GbTuner.Enabled = False
        Me.GbUslOtbora.Enabled = False
        Me.GbContent.Enabled = False
        Me.GBTypeDoing.Enabled = False
    End Sub

    Private Sub SetFormEnabled()
        Me.GbTuner.Enabled = True
        Me.GbUslOtbora.Enabled = True
        Me.GbContent.Enabled = True
        Me.GBTypeDoing.Enabled = True
    End Sub


    ''' <summary>
    ''' Builds a filled notice for the current row only and opens it for viewing, without printing,
    ''' saving or logging it.
    ''' </summary>
    Private Sub Preview()
        If Me.GridDoc.CurrentRowIndex >= 0 Then


            Dim strPatternPathName As String = ""
            Dim strTempFilePathName As String = ""

            ' Unlike the batch path, an empty template folder is caught here and focus moves to
            ' the browse button.
            If Me.TxtTemplatePath.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан каталог с шаблонами уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
                BtnFolderTemplateBrowser.Focus()
                Return
            End If

            gPathTemplate = TxtTemplatePath.Text

            If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
                gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
            End If

            strPatternPathName = gPathTemplate & "\" & "TEMPLATE_UVED_ALL_VAL_181I.DOC"

            Try

                If IO.File.Exists(strPatternPathName) = False Then
                    Beep()
                    MsgBox("Не найден файл с шаблоном уведомления:" + vbCrLf + _
                            strPatternPathName, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End If

            Catch ex As Exception
                Beep()
                MsgBox("Ошибка при поиске файла с шаблоном уведомления:" + vbCrLf + _
                        strPatternPathName + vbCrLf + ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End Try

            If gPathTemp.Trim.Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Return
            Else
                If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then
                    gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
                End If

                Try
                    ' The _Preview subfolder is created on demand, and a creation failure is
                    ' ignored because the existence check below decides which folder is used.
                    If IO.Directory.Exists(gPathTemp & "\" & "_Preview") = False Then
                        IO.Directory.CreateDirectory(gPathTemp & "\" & "_Preview")
                    End If

                Catch ex As Exception

                End Try

                If IO.Directory.Exists(gPathTemp & "\" & "_Preview") = True Then
                    ' strDirPreview is assigned only when the subfolder exists, so it keeps any
                    ' earlier value otherwise.
                    strDirPreview = gPathTemp & "\" & "_Preview"
                End If

                ' Falls back to the temp folder itself when no preview folder path is set; IIf
                ' evaluates both branches and returns an Object.
                Dim strpath As String = IIf(strDirPreview.Trim.Length > 0, strDirPreview, gPathTemp)

                Dim strFileName As String = MakeFileNameUVED(GridDoc.CurrentRowIndex)
                strFileName = strpath & "\" & strFileName

                Try
                    ' Removes the previous preview of the same notice; if that file is open in a
                    ' viewer, the copy below fails and shows the warning.
                    Kill(strFileName)
                Catch ex As Exception
                End Try

                Try
                    FileCopy(strPatternPathName, strFileName)
                Catch ex As Exception
                    Beep()
                    If System.IO.File.Exists(strFileName) Then
                        MsgBox( _
                                "Внимание! Возможно уведомление уже открыто на просмотр." + vbCrLf + vbCrLf + _
                                "Ошибка при копировании файла шаблона " + vbCrLf + _
                                strPatternPathName + vbCrLf + _
                                "в каталог для временных файлов в файл " + vbCrLf + _
                                strFileName, MsgBoxStyle.Exclamation, "Сообщение об ошибке")

                    Else
                        MsgBox( _
                                "Ошибка при копировании файла шаблона " + vbCrLf + _
                                strPatternPathName + vbCrLf + _
                                "в каталог для временных файлов в файл " + vbCrLf + _
                                strFileName + vbCrLf + ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    End If

                    Exit Sub
                End Try


                Set_Find_Replace_StuctArray(GridDoc.CurrentRowIndex)

                ' Uses the same two fill steps as the batch path, and the viewer opens only when
                ' both succeed; the preview file is left on disk.
                If ReplaceInWordDocStruct(strFileName, aStructReplWord, True) = 0 AndAlso Set_OPL_Table(strFileName, GridDoc.CurrentRowIndex) Then
                    VK.ShowByViewerFromReestr(strFileName, Me.Handle, False)
                End If


            End If
        End If

    End Sub

    ''' <summary>
    ''' Fetches this row's payments and writes one table row per payment into the document's first
    ''' table, using its last row as a tag pattern. Returns False after showing a message on any
    ''' error.
    ''' </summary>
    Private Function Set_OPL_Table(ByVal strFileName As String, ByVal RowIndex As Integer) As Boolean

        Dim WordApp As Object = Nothing
        Dim wd As Object = Nothing
        Dim t As Object = Nothing


        Try

            Dim _resident_id As String
            ' The resident id is taken from the formatted cell text, so it reaches the query as a
            ' trimmed string.
            _resident_id = GridDoc.Rows(RowIndex).Cells("RESIDENT_ID").FormattedValue.ToString().Trim

            Dim objD_REFER_BEG As Object = DBNull.Value
            Dim objD_REFER_END As Object = DBNull.Value

            ' The "NULL" text is a marker that SqlArgValue turns into DBNull when the parameter is
            ' bound.
            Dim strSTATUS_UVED As String = "NULL"
            Dim strFLAG_NO_PS As String = "NULL"
            Dim strFLAG_NO_KODOP As String = "NULL"

            ' A blank date stays DBNull, while text that is not a valid date makes CDate throw,
            ' which is caught at the end of the function.
            If txtD_REFER_BEG.Text.Trim.Length > 0 Then
                objD_REFER_BEG = CDate(txtD_REFER_BEG.Text.Trim)
            End If

            If txtD_REFER_END.Text.Trim.Length > 0 Then
                objD_REFER_END = CDate(txtD_REFER_END.Text.Trim)
            End If

            ' Status index 1 maps to "1", 2 to "2", and every other index, including no selection,
            ' maps to "0".
            strSTATUS_UVED = "0"
            Select Case CmbStatusUved.SelectedIndex
                Case 1
                    strSTATUS_UVED = "1"
                Case 2
                    strSTATUS_UVED = "2"
            End Select

            ' The flags are either "1" or null and are never sent as "0".
            If chkbBezPS.Checked Then
                strFLAG_NO_PS = "1"
            End If

            If chkbBezKODOP.Checked Then
                strFLAG_NO_KODOP = "1"
            End If

            ' Each argument is bound as a parameter of the same name, so the filter values are not
            ' pasted into the SQL text.
            Dim CmdStr As String = "EXECUTE [dbo].[OPLATA_SELECT_UVED_ALL_VAL_FOR_RESIDENT]  " + _
                    "@BANK_ID          = @BANK_ID,  " + _
                    "@RESIDENT_ID      = @RESIDENT_ID,  " + _
                    "@D_REFER_BEG      = @D_REFER_BEG,  " + _
                    "@D_REFER_END      = @D_REFER_END,  " + _
                    "@STATUS_UVED      = @STATUS_UVED,  " + _
                    "@FLAG_NO_PS       = @FLAG_NO_PS,  " + _
                    "@FLAG_NO_KODOP    = @FLAG_NO_KODOP,  " + _
                    "@PR_REZ           = @PR_REZ,  " + _
                    "@PR_NOTREZ        = @PR_NOTREZ,  " + _
                    "@TYPE_B           = @TYPE_B,  " + _
                    "@TYPE_F           = @TYPE_F,  " + _
                    "@TYPE_I           = @TYPE_I,  " + _
                    "@TYPE_P           = @TYPE_P,  " + _
                    "@TYPE_U           = @TYPE_U,  " + _
                    "@UID              = @UID,  " + _
                    "@REPORT_NAME      = @REPORT_NAME"

            Dim daOPLATA As New SqlClient.SqlDataAdapter(CmdStr, gConString)
            daOPLATA.SelectCommand.CommandTimeout = gCommandTimeout
            With daOPLATA.SelectCommand.Parameters
                .AddWithValue("@BANK_ID", gBANK_ID)
                .AddWithValue("@RESIDENT_ID", SqlArgValue(_resident_id))
                .AddWithValue("@D_REFER_BEG", objD_REFER_BEG)
                .AddWithValue("@D_REFER_END", objD_REFER_END)
                .AddWithValue("@STATUS_UVED", SqlArgValue(strSTATUS_UVED))
                .AddWithValue("@FLAG_NO_PS", SqlArgValue(strFLAG_NO_PS))
                .AddWithValue("@FLAG_NO_KODOP", SqlArgValue(strFLAG_NO_KODOP))
                .AddWithValue("@PR_REZ", SqlArgValue(PR_REZ))
                .AddWithValue("@PR_NOTREZ", SqlArgValue(PR_NOTREZ))
                .AddWithValue("@TYPE_B", SqlArgValue(TYPE_B))
                .AddWithValue("@TYPE_F", SqlArgValue(TYPE_F))
                .AddWithValue("@TYPE_I", SqlArgValue(TYPE_I))
                .AddWithValue("@TYPE_P", SqlArgValue(TYPE_P))
                .AddWithValue("@TYPE_U", SqlArgValue(TYPE_U))
                .AddWithValue("@UID", BCCAS.Current.User.UID)
                ' A blank report name is sent as null; otherwise it is trimmed and upper-cased.
                If NameReport.Trim.Length = 0 Then
                    .AddWithValue("@REPORT_NAME", DBNull.Value)
                Else
                    .AddWithValue("@REPORT_NAME", NameReport.Trim.ToUpper)
                End If
            End With
            ' The result table is replaced on every call, so it holds only this row's payments.
            DT_Oplata = New DataTable
            daOPLATA.Fill(DT_Oplata)

            '--- Замена тегов на нужные значения
            Dim al As New ArrayList
            ' The tag order must match the value order in al2, because a cell's tag is looked up
            ' by its index here and that index picks the value.
            al.Add("[компания-нерезидент]".ToUpper)
            al.Add("[код валюты]".ToUpper)
            al.Add("[буквенный код валюты]".ToUpper)
            al.Add("[сумма платежа]".ToUpper)
            al.Add("[сумма платежа с буквенным кодом валюты]".ToUpper)
            al.Add("[дата платежа]".ToUpper)
            al.Add("[дата платежа + 15 рабочих дней]".ToUpper)
            al.Add("[номер счета]".ToUpper)
            al.Add("[номер платежного поручения]".ToUpper)

            ' A separate late-bound Word instance is started for each call and closed in the
            ' Finally block.
            WordApp = CreateObject("Word.Application")

            Try
                ' The third argument opens the document for writing; returning False from here
                ' still runs Finally, which quits Word.
                wd = WordApp.Documents.Open(strFileName.Trim(), , False)
            Catch ex As Exception
                MsgError("Ошибка открытия файла: " & strFileName.Trim() & ControlChars.CrLf + ControlChars.CrLf + ex.ToString, "Сообщение об ошибке")
                Return False

            End Try

            ' The last existing row of table 1 is the pattern row whose cells hold the tags.
            t = wd.Tables(1)
            Dim t_max_Row As Integer = t.Rows.Count
            Dim fCount As Integer = 0
            Dim D_CURRENT As Date = DateTime.Now
            For i As Integer = 0 To DT_Oplata.Rows.Count - 1
                Dim al2 As New ArrayList
                al2.Add(DT_Oplata.Rows(i).Item("NAMEP"))
                al2.Add(DT_Oplata.Rows(i).Item("VALP"))
                al2.Add(DT_Oplata.Rows(i).Item("KOD_LAT"))

                ' The amount is formatted with two decimals and group separators according to the
                ' current culture.
                al2.Add(CDec(DT_Oplata.Rows(i).Item("SUMP")).ToString("N2"))
                al2.Add(DT_Oplata.Rows(i).Item("SUMP").ToString & " " & DT_Oplata.Rows(i).Item("KOD_LAT").ToString)

                al2.Add(CDate(DT_Oplata.Rows(i).Item("D_REFER")).ToString("dd.MM.yyyy"))
                ' D_CHECK fills the seventh tag, the date plus 15 working days; it is read from
                ' the query result, not calculated here.
                al2.Add(CDate(DT_Oplata.Rows(i).Item("D_CHECK")).ToString("dd.MM.yyyy"))

                al2.Add(DT_Oplata.Rows(i).Item("N_SCHET"))
                al2.Add(DT_Oplata.Rows(i).Item("N_PLAT"))

                ' Each appended row ends up at index t_max_Row + fCount; for example, with a 2-row
                ' table the first payment fills row 3 and the second fills row 4.
                t.Rows.Add()
                fCount += 1
                For jj As Integer = 0 To t.Columns.Count - 1
                    Dim Cell As Object = t.Cell(t_max_Row, (jj + 1))
                    Dim S As String = Cell.Range.Text.Trim()
                    ' Only the first bracketed tag in each cell is found, and a cell without
                    ' brackets is left empty in the new row.
                    Dim k As Integer = S.IndexOf("[")
                    Dim kk As Integer = S.IndexOf("]")
                    If k >= 0 And kk >= 0 Then

                        S = S.Substring(k, kk - k + 1)
                        ' The comparison is case-insensitive, because both the cell text and the
                        ' tag list are upper-cased.
                        Dim iTeg As Integer = al.IndexOf(S.ToUpper())
                        If iTeg > -1 Then

                            t.Cell((t_max_Row + fCount), (jj + 1)).Range.Text = al2.Item(iTeg).ToString.Trim()

                        End If

                    End If

                Next jj

            Next

            ' The pattern row is deleted last, so the payment rows move up by one; with no
            ' payments only the pattern row is removed.
            t.Rows(t_max_Row).Delete()

            Return True
        Catch ex As Exception
            MsgError("Ошибка формирования таблицы платежей в файле уведомления." + ControlChars.CrLf + ControlChars.CrLf + ex.ToString, "Сообщение об ошибке")
            Return False
        Finally
            ' Close(True) saves the filled table into the file, and this runs on every exit path,
            ' including errors.
            If wd IsNot Nothing Then wd.Close(True)
            If WordApp IsNot Nothing Then WordApp.Quit(True)
            wd = Nothing
            WordApp = Nothing
        End Try


    End Function

    ''' <summary>
    ''' Maps Nothing, blank text or "null" in any letter case to DBNull and otherwise returns the
    ''' trimmed text; for example, " NULL " gives DBNull and " 1 " gives "1".
    ''' </summary>
    Private Shared Function SqlArgValue(ByVal value As String) As Object
        If value Is Nothing OrElse value.Trim.Length = 0 OrElse value.Trim.ToUpper = "NULL" Then
            Return DBNull.Value
        End If
        Return value.Trim
    End Function


End Class

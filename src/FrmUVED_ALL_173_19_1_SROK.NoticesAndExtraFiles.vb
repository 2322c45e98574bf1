' Selects records for notices about reached expected dates and turns the chosen grid rows into
' Word notices, with optional extra PDF files. FillGrid reads the filter controls, runs a stored
' procedure and loads the result into GridDoc. MakeUVED then walks the chosen rows and calls
' MakeUVED_SELECTED for each one. MakeUVED_SELECTED copies a Word template to the temp folder and
' fills it, then prints, saves as DOC or PDF, logs, and calls MakeDopFiles for VBK and
' calculation-detail reports. The counters iCountVBK and iCountDetails are raised in MakeDopFiles
' and read by MakeUVED's summary, and gPathLetters, which is set while saving, is reused by
' MakeDopFiles.
Imports BCCAS.Data

Partial Public Class FrmUVED_ALL_173_19_1_SROK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from the current filter controls. pFlagShowMsg works the opposite way to
    ''' its name: the "nothing found" box appears only when it is False. Any exception is caught and
    ''' reported through MsgError, including a non-numeric or out-of-range day count rejected by
    ''' Convert.ToInt16.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        Try
            LbCount.Text = ""
            LbNAMER.Text = ""
            ' Reset first, so that if the query fails below, GridDocCount stays 0 and MakeUVED
            ' does nothing even though the grid still shows the old rows.
            GridDocCount = 0

            Dim intRESIDENT_ID As Integer = 0
            Dim iStatusUved As Int16 = 0

            Dim iP173_1_1 As Int16 = 0
            Dim iP173_1_2 As Int16 = 0
            Dim iP173_1_3_OSN As Int16 = 0
            Dim iP173_1_3_PROC As Int16 = 0
            ' -1 marks an empty day box. Both -1 and 0 are sent to the procedure as NULL because
            ' of the > 0 tests below.
            Dim iDaysS As Int16 = -1
            Dim iDaysPO As Int16 = -1
            ' Never changed in this method, so the value 0 passes the >= 0 test and 0 is always
            ' sent, never NULL.
            Dim iDaysD_Ozhid As Int16 = 0

            ' Index 0 of the resident combo has no data row behind it, so rows are offset by one:
            ' SelectedIndex 3 reads row 2. Index 0 leaves the ID at 0, which is sent as NULL.
            If Me.cmbResidents.SelectedIndex > 0 Then
                intRESIDENT_ID = Me.DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1)("RESIDENT_ID")
            End If

            ' Only indexes 1 and 2 map to a status. Any other index sends 0, not NULL.
            Select Case CmbStatusUved.SelectedIndex
                Case 1 : iStatusUved = 1
                Case 2 : iStatusUved = 2
            End Select

            If mskDays_S.Text.Trim.Length > 0 Then
                iDaysS = Convert.ToInt16(mskDays_S.Text.Trim)
            End If

            If mskDays_PO.Text.Trim.Length > 0 Then
                iDaysPO = Convert.ToInt16(mskDays_PO.Text.Trim)
            End If

            ' A checked box sends 1 and an unchecked one sends NULL, not 0.
            If chk173_1_1.Checked Then
                iP173_1_1 = 1
            End If
            If chk173_1_2.Checked Then
                iP173_1_2 = 1
            End If
            If chk173_1_3_OSN.Checked Then
                iP173_1_3_OSN = 1
            End If
            If chk173_1_3_PROC.Checked Then
                iP173_1_3_PROC = 1
            End If

            Dim SqlCommand As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_UVED_ALL_173_19_1_SROK", CommandType.StoredProcedure)
            With SqlCommand.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID", IIf(intRESIDENT_ID > 0, intRESIDENT_ID, DBNull.Value))
                .AddWithValue("@STATUS_UVED", iStatusUved)
                .AddWithValue("@DAYS_BEFORE_D_OZHID", If(iDaysD_Ozhid >= 0, iDaysD_Ozhid, DBNull.Value))
                .AddWithValue("@DAYS_BEFORE_S", If(iDaysS > 0, iDaysS, DBNull.Value))
                .AddWithValue("@DAYS_BEFORE_PO", If(iDaysPO > 0, iDaysPO, DBNull.Value))
                .AddWithValue("@FLAG_173_1_1", IIf(iP173_1_1 > 0, iP173_1_1, DBNull.Value))
                .AddWithValue("@FLAG_173_1_2", IIf(iP173_1_2 > 0, iP173_1_2, DBNull.Value))
                .AddWithValue("@FLAG_173_1_3_OSN", IIf(iP173_1_3_OSN > 0, iP173_1_3_OSN, DBNull.Value))
                .AddWithValue("@FLAG_173_1_3_PROC", IIf(iP173_1_3_PROC > 0, iP173_1_3_PROC, DBNull.Value))
                .AddWithValue("@PR_REZ", CInt(PR_REZ))
                .AddWithValue("@PR_NOTREZ", CInt(PR_NOTREZ))
                .AddWithValue("@TYPE_B", CInt(TYPE_B))
                .AddWithValue("@TYPE_F", CInt(TYPE_F))
                .AddWithValue("@TYPE_I", CInt(TYPE_I))
                .AddWithValue("@TYPE_P", CInt(TYPE_P))
                .AddWithValue("@TYPE_U", CInt(TYPE_U))
                .AddWithValue("@UID", BCCAS.Current.User.UID)
                ' A blank report name is sent as NULL; otherwise the name is trimmed and
                ' upper-cased, so " uved " becomes "UVED".
                .AddWithValue("@REPORT_NAME", IIf(NameReport.Trim.Length > 0, NameReport.Trim.ToUpper, DBNull.Value))
            End With

            Dim Info As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SqlCommand)  ' Выполняем запрос получения данных для уведомлений 

            ' A nonzero status means the query failed. The Finally block still runs after this
            ' Exit Sub.
            If Info.Status <> 0 Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", Info.Error, Me.Text)
                Exit Sub
            End If

            Me.GridDoc.UpdateDataSource(Info.DT)
            ' GridDocCount is the grid's row count, and it gates MakeUVED and the two action
            ' buttons below.
            Me.GridDocCount = CType(GridDoc, DataGridView).RowCount

            ' Shows the 1-based current row over the total, e.g. "1 / 15". An empty result shows
            ' "0 / 0".
            Me.LbCount.Text = IIf(Me.GridDocCount = 0, "0", (Me.GridDoc.CurrentRowIndex + 1).ToString) & " / " & Me.GridDocCount.ToString

            Me.LbNAMER.Text = ""
            If Me.GridDocCount > 0 Then
                ' Shows the NAMER cell of the current row as the grid formats it.
                Me.LbNAMER.Text = IIf(Me.GridDocCount = 0, "", IIf(Me.GridDocCount = 0, "", Me.GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
            End If

            If Me.GridDocCount > 0 Then
                Me.btnPreview.Enabled = True
                Me.btnMake.Enabled = True
            Else
                Me.btnPreview.Enabled = False
                Me.btnMake.Enabled = False
                If pFlagShowMsg = False Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                End If
            End If

            ' Audit users may preview but can never make notices, whatever the result.
            If BCCAS.Current.User.IsAUDIT Then Me.btnMake.Enabled = False
            Return
        Catch ex As Exception
            MsgError("Ошибка при отборе Документов." & vbCrLf & ex.ToString, Me.Text)
            Return
        Finally
            ' Runs on success, on a query error and on an exception alike.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Processes the chosen rows one at a time and needs a non-empty gPathTemp. When a row fails,
    ''' the user is asked whether to continue; Cancel stops the loop but keeps the counts so far.
    ''' Afterwards it clears all choices, restores the current row and shows a summary.
    ''' </summary>
    Private Sub MakeUVED()
        Dim iCountOK As Integer = 0
        Dim iCountErr As Integer = 0
        Dim iRowIndexCURRENT As Integer = 0
        Dim strMsgText As String = ""

        If GridDocCount > 0 Then
            If gPathTemp.Trim.Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If

            LbNAMER.Visible = False
            ProgressBar1.Visible = True
            ProgressBar1.Value = 0
            ProgressBar1.Minimum = 0
            ' The progress maximum is read before the current row is unchosen below.
            ProgressBar1.Maximum = GridDoc.ChosenRows.Count

            iCountOK = 0
            iCountErr = 0
            iRowIndexCURRENT = GridDoc.CurrentRowIndex

            ' The loop works from this reference, taken before ChooseRow is called, and processes
            ' each row by its grid index.
            Dim iChosenRows As List(Of DataGridViewRow) = GridDoc.ChosenRows
            Dim i As Integer = 0
            GridDoc.ChooseRow(GridDoc.CurrentRowIndex, False)

            While i < iChosenRows.Count
                ProgressBar1.Value += 1
                ' LbCount is reused as a progress counter, e.g. "3 / 10" after the third row.
                Me.LbCount.Text = ProgressBar1.Value.ToString & " / " & ProgressBar1.Maximum.ToString
                ' DoEvents lets the form repaint the progress bar and label between rows.
                Application.DoEvents()

                If MakeUVED_SELECTED(iChosenRows.Item(i).Index) Then
                    iCountOK += 1
                Else
                    iCountErr += 1
                    Select Case MsgBox("Продолжить формирование уведомлений ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, Me.Text)
                        Case MsgBoxResult.Ok
                        Case Else : Exit While
                    End Select
                End If
                i += 1
            End While

            ProgressBar1.Value = 0
            ProgressBar1.Visible = False
            GridDoc.ChooseAllRows(False)
            GridDoc.SetCurrentRow(iRowIndexCURRENT)
            LbNAMER.Visible = True

            ' If no notice succeeded, the message reports only failure, even when errors occurred.
            ' The extra-file counts shown below are the fields raised in MakeDopFiles.
            If iCountOK = 0 Then
                strMsgText = "Формирование Уведомлений о наступивших ожидаемых сроках не выполнено."
            Else
                strMsgText = "Формирование Уведомлений о наступивших ожидаемых сроках выполнено." & vbCrLf & vbCrLf & _
                             "Успешно сформировано уведомлений: " & iCountOK.ToString
                If iCountErr > 0 Then
                    strMsgText &= vbCrLf & "Не сформировано уведомлений из-за ошибок: " & iCountErr.ToString
                End If

                If ckkVBK.Checked Or chk173_Details.Checked Then
                    strMsgText &= vbCrLf & vbCrLf & "Дополнительно сформированы"
                End If
                If ckkVBK.Checked Then
                    strMsgText &= vbCrLf & "ВБК: " & iCountVBK.ToString
                End If
                If chk173_Details.Checked Then
                    strMsgText &= vbCrLf & "Подробности расчёта: " & iCountDetails.ToString
                End If
            End If

            Beep()
            MsgBox(strMsgText, MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Writes extra PDFs into gPathLetters for every row of DT_173_19_1_SROK. File names are built
    ''' from intRowIndex and the table row index.
    ''' </summary>
    Private Function MakeDopFiles(ByVal intRowIndex As Integer) As Boolean
        Dim intPS_ID As Integer = 0
        Dim strFileName As String = ""

        For i As Integer = 0 To DT_173_19_1_SROK.Rows.Count - 1
            If ckkVBK.Checked Then
                strFileName = MakeFileNameVBK(intRowIndex, i)
                ' Only the file name is cut to 250 characters. The folder prefix added in the
                ' print calls is not counted.
                If strFileName.Trim.Length > 250 Then strFileName = strFileName.Substring(0, 250)
                ' A VBK is printed only when PS_ID differs from the previous row's. Because
                ' intPS_ID starts at 0, the first row always prints unless its PS_ID is 0. PS_IDs
                ' 5, 5, 7 give two VBK files, and iCountVBK rises by 2.
                If intPS_ID <> DT_173_19_1_SROK.Rows(i)("PS_ID") Then
                    intPS_ID = DT_173_19_1_SROK.Rows(i)("PS_ID")
                    ' The passport read by Read_PS_by_ID decides between the contract and credit
                    ' VBK layouts.
                    If IsNumberPSKontract(Read_PS_by_ID(DT_173_19_1_SROK.Rows(i)("RESIDENT_ID"), DT_173_19_1_SROK.Rows(i)("PS_ID"))) Then
                        FrmReportViewer.Print_VBK_CONTRAKT(2, DT_173_19_1_SROK.Rows(i)("RESIDENT_ID").ToString, DT_173_19_1_SROK.Rows(i)("PS_ID").ToString, gPathLetters & "\" & strFileName, "PDF", 1, False, 0)
                    Else
                        FrmReportViewer.Print_VBK_KREDIT(2, DT_173_19_1_SROK.Rows(i)("RESIDENT_ID").ToString, DT_173_19_1_SROK.Rows(i)("PS_ID").ToString, gPathLetters & "\" & strFileName, "PDF", 1, False)
                    End If
                    iCountVBK += 1
                End If
            End If

            If chk173_Details.Checked Then
                strFileName = MakeFileName173Details(intRowIndex, i)
                If strFileName.Trim.Length > 250 Then strFileName = strFileName.Substring(0, 250)

                ' PUNKT picks the detail layout: "1" or "24" gives IV_I, "2" gives IV_II (the only
                ' one also given SUM_VOZV), "3" gives V_I, and any other value, including empty,
                ' gives V_II. Dates are passed as dd.MM.yyyy strings.
                If DT_173_19_1_SROK.Rows(i)("PUNKT").ToString.Trim = "1" Or DT_173_19_1_SROK.Rows(i)("PUNKT").ToString.Trim = "24" Then
                    FrmReportViewer.Print_WARN_IV_I_DETAILS(CLng(DT_173_19_1_SROK.Rows(i)("RESIDENT_ID").ToString.Trim),
                                                            CLng(DT_173_19_1_SROK.Rows(i)("PS_ID").ToString.Trim),
                                                 Format(DT_173_19_1_SROK.Rows(i)("D_OZHID"), "dd.MM.yyyy"),
                                                 DT_173_19_1_SROK.Rows(i)("KOD_VAL").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_OZHID").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_VIOLATION").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_IN").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_ISPOLNEN").ToString.Trim,
                                                 Format(DT_173_19_1_SROK.Rows(i)("D_OZHID_WORK"), "dd.MM.yyyy"),
                                                 2, "PDF", 1, gPathLetters & "\" & strFileName)

                ElseIf DT_173_19_1_SROK.Rows(i)("PUNKT").ToString.Trim = "2" Then
                    FrmReportViewer.Print_WARN_IV_II_DETAILS(CLng(DT_173_19_1_SROK.Rows(i)("RESIDENT_ID").ToString.Trim),
                                                            CLng(DT_173_19_1_SROK.Rows(i)("PS_ID").ToString.Trim),
                                                 Format(DT_173_19_1_SROK.Rows(i)("D_OZHID"), "dd.MM.yyyy"),
                                                 DT_173_19_1_SROK.Rows(i)("KOD_VAL").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_OZHID").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_VIOLATION").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_IN").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_ISPOLNEN").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_VOZV").ToString.Trim,
                                                 Format(DT_173_19_1_SROK.Rows(i)("D_OZHID_WORK"), "dd.MM.yyyy"),
                                                 2, "PDF", 1, gPathLetters & "\" & strFileName)

                ElseIf DT_173_19_1_SROK.Rows(i)("PUNKT").ToString.Trim = "3".ToUpper Then
                    FrmReportViewer.Print_WARN_V_I_DETAILS(CLng(DT_173_19_1_SROK.Rows(i)("RESIDENT_ID").ToString.Trim),
                                                            CLng(DT_173_19_1_SROK.Rows(i)("PS_ID").ToString.Trim),
                                                 Format(DT_173_19_1_SROK.Rows(i)("D_OZHID"), "dd.MM.yyyy"),
                                                 DT_173_19_1_SROK.Rows(i)("KOD_VAL").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_OZHID").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_VIOLATION").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_IN").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_ISPOLNEN").ToString.Trim,
                                                 Format(DT_173_19_1_SROK.Rows(i)("D_OZHID_WORK"), "dd.MM.yyyy"),
                                                 2, "PDF", 1, gPathLetters & "\" & strFileName)
                Else
                    FrmReportViewer.Print_WARN_V_II_DETAILS(CLng(DT_173_19_1_SROK.Rows(i)("RESIDENT_ID").ToString.Trim),
                                                            CLng(DT_173_19_1_SROK.Rows(i)("PS_ID").ToString.Trim),
                                                 Format(DT_173_19_1_SROK.Rows(i)("D_OZHID"), "dd.MM.yyyy"),
                                                 DT_173_19_1_SROK.Rows(i)("KOD_VAL").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_OZHID").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_VIOLATION").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_IN").ToString.Trim,
                                                 DT_173_19_1_SROK.Rows(i)("SUM_ISPOLNEN").ToString.Trim,
                                                 Format(DT_173_19_1_SROK.Rows(i)("D_OZHID_WORK"), "dd.MM.yyyy"),
                                                 2, "PDF", 1, gPathLetters & "\" & strFileName)
                End If
                ' Counted once per table row, whichever layout was printed.
                iCountDetails += 1

            End If
        Next
    End Function

    ''' <summary>
    ''' Builds one notice for grid row intRowIndex and returns True only if every enabled step
    ''' succeeds. The steps run in order: template check, copy to temp, text replacement and table
    ''' fill, print, save as DOC or PDF, log, extra files. The first failure returns False.
    ''' </summary>
    Private Function MakeUVED_SELECTED(ByVal intRowIndex As Integer) As Boolean
        Dim strTemplateFileName As String = ""
        Dim strUVEDFileName As String = ""
        Dim strTempFile As String = ""
        Dim strLetterFile As String = ""

        MakeUVED_SELECTED = False

        gPathTemplate = Me.TxtTemplatePath.Text
        ' Strips one trailing backslash so the "\" joins below don't double it; "C:\T\" becomes
        ' "C:\T".
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        ' The template file name is fixed; only its folder comes from the form.
        strTemplateFileName = gPathTemplate & "\TEMPLATE_UVED_ALL_173_19_1_SROK_181I.DOC"

        Try
            If Not System.IO.File.Exists(strTemplateFileName) Then
                MakeUVED_SELECTED = False
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbCrLf & strTemplateFileName, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Function
            End If
        Catch ex As Exception
            MakeUVED_SELECTED = False
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbCrLf & strTemplateFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try

        If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
        strUVEDFileName = MakeFileNameUVED(intRowIndex)
        strTempFile = gPathTemp & "\" & strUVEDFileName

        ' The full temp path is cut to 250 characters, which can remove the extension.
        If strTempFile.Trim.Length > 250 Then strTempFile = strTempFile.Substring(0, 250)

        Try
            ' Any old copy is deleted first, and errors such as a missing file are ignored.
            Kill(strTempFile)
        Catch ex As Exception
        End Try

        Try
            FileCopy(strTemplateFileName, strTempFile)
        Catch ex As Exception
            MakeUVED_SELECTED = False
            Beep()
            ' If the old file survived the Kill, the copy failure is reported as the notice
            ' probably being open for viewing. Otherwise the exception text is shown.
            If System.IO.File.Exists(strTempFile) Then
                MsgBox("Внимание!" & vbCrLf & "Возможно открыто уведомление на просмотр." & vbCrLf & vbCrLf & "Ошибка при копировании файла шаблона " & vbCrLf & strTemplateFileName & vbCrLf & "в каталог для временных файлов в файл " & vbCrLf & strTempFile, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & strTemplateFileName & vbCrLf & "в каталог для временных файлов в файл " & vbCrLf & strTempFile & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
            Exit Function
        End Try

        ' Fills aStructReplWord for this row, and ReplaceInWordDocStruct then applies it to the
        ' temp copy.
        Set_Find_Replace_StuctArray(intRowIndex)

        ' Zero from ReplaceInWordDocStruct means success. AndAlso fills the table only after the
        ' replacements succeed, and either failure returns False with no message from this method.
        If ReplaceInWordDocStruct(strTempFile, aStructReplWord, True) = 0 AndAlso Set_173_19_1_SROK_Table(strTempFile, intRowIndex) Then
            If chkboxToPrint.Checked Then
                ' A nonzero result from PrintWordDoc fails the row before anything is saved.
                If PrintWordDoc(strTempFile, True) <> 0 Then                                               ' Провести печать
                    MakeUVED_SELECTED = False
                    Exit Function
                End If
            End If

            If chkboxToFile.Checked Then                                                         ' Сохранить уведомление в каталоге для писем и уведомлений
                ' gPathLetters is shared, so this refresh also sets the folder that MakeDopFiles
                ' writes into.
                gPathLetters = Me.TxtFilePath.Text
                If gPathLetters.Substring(gPathLetters.Length - 1, 1) = "\" Then gPathLetters = gPathLetters.Substring(0, gPathLetters.Length - 1)
                ' Unlike the temp path, the letter path is not cut to 250 characters.
                strLetterFile = gPathLetters & "\" & strUVEDFileName

                ' The DOC copy is skipped when the letter path and temp path match, since the temp
                ' file already is the saved notice.
                If strTempFile.Trim <> strLetterFile.Trim And rbtnDOC.Checked Then
                    Try
                        Try
                            Kill(strLetterFile)
                        Catch ex As Exception
                        End Try
                        FileCopy(strTempFile, strLetterFile)
                    Catch ex As Exception
                        MakeUVED_SELECTED = False
                        Beep()
                        MsgBox("Ошибка при копировании из каталога временных файлов " & vbCrLf & strTempFile & vbCrLf & "в каталог для писем и уведомлений в файл " & vbCrLf & strLetterFile & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Function
                    End Try
                End If

                If rbtnPDF.Checked Then
                    Dim strTab As String = strLetterFile.Trim
                    ' Replace is case-sensitive, so only an upper-case ".DOC" becomes ".PDF", and
                    ' every ".DOC" in the path is replaced, not only the extension.
                    strTab = strTab.Replace(".DOC", ".PDF")

                    ' A failed PDF export shows a warning and fails the row before logging and extra
                    ' files.
                    If ExportWordDocToPDF(strTempFile, True, strTab) <> 0 Then                                 ' Провести экспорт в PDF
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbCrLf & strTempFile & vbCrLf & "в каталог для писем и уведомлений в файл " & vbCrLf & strTab, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        MakeUVED_SELECTED = False
                        Exit Function
                    End If
                End If
            End If

            If chkboxToLog.Checked Then
                ' strLetterFile is filled only when saving to file is on; otherwise the logged
                ' path is empty.
                Dim strTab As String = strLetterFile.Trim
                If rbtnPDF.Checked Then
                    strTab = strTab.Replace(".DOC", ".PDF")
                End If

                If Not WriteToLog(intRowIndex, strTab.Trim) Then
                    MakeUVED_SELECTED = False
                    Exit Function
                Else
                    'при успешной записи в ЛОГ, заносим в грид дату формирования документа
                    CType(GridDoc, DataGridView).Rows(intRowIndex).Cells("DATE_MAKE").Value = DateTime.Now
                End If
            End If

            If ckkVBK.Checked Or chk173_Details.Checked Then
                ' Its result is not checked, so extra files never fail the row.
                MakeDopFiles(intRowIndex)
            End If

        Else
            ' Reached when the text replacement or the table fill fails.
            MakeUVED_SELECTED = False
            Exit Function
        End If

        ' Reached only on success. Every failure path above leaves the temp file in place. A DOC
        ' saved into the temp folder itself is the notice, so it stays.
        Try
            If Not (chkboxToFile.Checked AndAlso rbtnDOC.Checked AndAlso strTempFile.Trim = strLetterFile.Trim) Then
                Kill(strTempFile)
            End If
        Catch ex As Exception
        End Try
        ' Set last, so any earlier Exit Function leaves the False assigned at the start.
        MakeUVED_SELECTED = True
    End Function

    ''' <summary>
    ''' Disables the five settings group boxes together. SetFormEnabled is the exact reverse.
    ''' </summary>
    Private Sub SetFormDisabled()
        GbTuner.Enabled = False
        GbUslOtbora.Enabled = False
        GbContent.Enabled = False
        GBTypeDoing.Enabled = False
        GbDopFiles.Enabled = False
    End Sub

    ''' <summary>
    ''' Re-enables the same five group boxes that SetFormDisabled turns off.
    ''' </summary>
    Private Sub SetFormEnabled()
        GbTuner.Enabled = True
        GbUslOtbora.Enabled = True
        GbContent.Enabled = True
        GBTypeDoing.Enabled = True
        GbDopFiles.Enabled = True
    End Sub
End Class

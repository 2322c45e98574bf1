' Loads a filtered list of notices into GridDoc from the PS_SELECT_UVED_ALL_173_19_1 stored
' procedure, then builds Word notices from one template. Each notice is built the same way: the
' template is copied into the temp folder, placeholders are filled through
' Set_Find_Replace_StuctArray and GALDELIX.ReplaceInWordDocStruct, and the table is filled by
' Set_173_19_1_Table. MakeUVED runs this for every chosen row and can then print, save as DOC or
' PDF, and log each notice. Preview runs it only for the current row, into a _Preview subfolder,
' and opens it in a viewer. Paths are kept in the shared Common.gPathTemplate, gPathTemp and
' gPathLetters fields, and the grid size in GridDocCount. MakeUVED does nothing until FillGrid has
' loaded at least one row.
Imports System
Imports System.Data
Imports System.Math
Imports System.Convert
Imports System.String
Imports Microsoft.VisualBasic

Imports System.Data.SqlClient

Imports ELSANOR.Common
Imports System.IO
Imports System.Web.Mail

Partial Public Class FrmUVED_ALL_173_19_1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the labels and GridDocCount, turns the filter controls into procedure parameters, and
    ''' binds the result to GridDoc. The "no data" message appears only when pFlagShowMsg is False.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        Try
            LbCount.Text = ""
            LbNAMER.Text = ""
            GridDocCount = 0

            Dim intResidentID As Integer = 0
            Dim shStatusUved As Short = 0
            Dim shFlag173_1_1 As Short = 0
            Dim shFlag173_1_2 As Short = 0
            Dim shFlag173_1_3_OSN As Short = 0
            Dim shFlag173_1_3_PROC As Short = 0
            Dim shDaysBefore As Short = -1

            ' Index 0 maps to no row and leaves the resident filter null. Other indexes are
            ' shifted by one, so SelectedIndex 3 reads row 2 of DS_Residents.
            If cmbResidents.SelectedIndex > 0 Then
                intResidentID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString().Trim())
            End If

            ' Index 1 gives status 1 and index 2 gives status 2. Any other index, 0 included,
            ' leaves 0, which is sent as a real value, not as DBNull.
            Select Case CmbStatusUved.SelectedIndex
                Case 1
                    shStatusUved = CShort("1")
                Case 2
                    shStatusUved = CShort("2")
            End Select

            If chk173_1_1.Checked Then
                shFlag173_1_1 = CShort("1")
            End If
            If chk173_1_2.Checked Then
                shFlag173_1_2 = CShort("1")
            End If
            If chk173_1_3_OSN.Checked Then
                shFlag173_1_3_OSN = CShort("1")
            End If
            If chk173_1_3_PROC.Checked Then
                shFlag173_1_3_PROC = CShort("1")
            End If

            If mskDAYS_BEFORE_D_OZHID.Text.Trim().Length > 0 Then
                ' Non-numeric text, or a number outside the Short range, throws here, and the
                ' outer Catch reports it.
                shDaysBefore = CShort(CInt(mskDAYS_BEFORE_D_OZHID.Text.Trim()))
            End If

            Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_UVED_ALL_173_19_1", CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID", IIf(intResidentID > 0, intResidentID, System.DBNull.Value))
                .AddWithValue("@STATUS_UVED", shStatusUved)
                ' If() needs a common type for both branches, so the Short is boxed with CObj to
                ' pair it with DBNull.
                .AddWithValue("@DAYS_BEFORE_D_OZHID", If(shDaysBefore >= 0, CObj(shDaysBefore), System.DBNull.Value))
                .AddWithValue("@FLAG_173_1_1", IIf(shFlag173_1_1 > 0, shFlag173_1_1, System.DBNull.Value))
                .AddWithValue("@FLAG_173_1_2", IIf(shFlag173_1_2 > 0, shFlag173_1_2, System.DBNull.Value))
                .AddWithValue("@FLAG_173_1_3_OSN", IIf(shFlag173_1_3_OSN > 0, shFlag173_1_3_OSN, System.DBNull.Value))
                .AddWithValue("@FLAG_173_1_3_PROC", IIf(shFlag173_1_3_PROC > 0, shFlag173_1_3_PROC, System.DBNull.Value))
                .AddWithValue("@PR_REZ", CInt(PR_REZ))
                .AddWithValue("@PR_NOTREZ", CInt(PR_NOTREZ))
                .AddWithValue("@TYPE_B", CInt(TYPE_B))
                .AddWithValue("@TYPE_F", CInt(TYPE_F))
                .AddWithValue("@TYPE_I", CInt(TYPE_I))
                .AddWithValue("@TYPE_P", CInt(TYPE_P))
                .AddWithValue("@TYPE_U", CInt(TYPE_U))
                .AddWithValue("@UID", BCCAS.Current.User.UID)
                ' The report name is trimmed and upper-cased. An empty name becomes DBNull.
                .AddWithValue("@REPORT_NAME", IIf(NameReport.Trim().Length > 0, NameReport.Trim().ToUpper(), System.DBNull.Value))
            End With

            Dim res As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
            ' On failure the grid keeps its old rows, but the labels and GridDocCount were already
            ' reset, so MakeUVED stays inert until a refill succeeds.
            If res.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", res.Error, Text)
                Exit Sub
            End If

            GridDoc.UpdateDataSource(res.DT)
            GridDocCount = GridDoc.RowCount

            ' Shows position and total. The current index 0 of 12 rows reads "1 / 12", and an
            ' empty grid reads "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString()) & " / " & GridDocCount.ToString()

            LbNAMER.Text = ""
            If GridDocCount > 0 Then
                ' Shows the NAMER value of the current row.
                LbNAMER.Text = IIf(GridDocCount = 0, "", IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString()))
            End If

            If GridDocCount > 0 Then
                btnPreview.Enabled = True
                btnMake.Enabled = True
            Else
                btnPreview.Enabled = False
                btnMake.Enabled = False
                If Not pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Text)
                End If
            End If

            ' Audit users can still preview, but the Make button is disabled for them whatever the
            ' row count.
            If BCCAS.Current.User.IsAUDIT Then
                btnMake.Enabled = False
            End If

        Catch ex As Exception
            Common.MsgError("Ошибка при выполнении хранимой процедуры PS_SELECT_UVED_ALL_173_19_1." & vbCrLf & ex.ToString(), Text)
            Exit Sub
        Finally
            ' Runs on every exit path, including the early Exit Sub after a query error. It closes
            ' the shared connection and restores the cursor.
            Common.gConString.Close()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Processes the chosen rows in order and counts successes and failures. After each failure it
    ''' asks whether to continue, and Cancel skips the remaining rows. At the end it restores the
    ''' selection and reports totals.
    ''' </summary>
    Private Sub MakeUVED()
        If GridDocCount > 0 Then
            Dim intCountOK As Integer = 0
            Dim intCountErr As Integer = 0
            Dim intCurRow As Integer = 0
            Dim strMsg As String = ""

            ' Only an empty temp path is checked here. Template and output paths are checked per
            ' row in MakeUVED_SELECTED.
            If Common.gPathTemp.Trim().Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If

            LbNAMER.Visible = False
            ProgressBar1.Visible = True
            ProgressBar1.Value = 0
            ProgressBar1.Minimum = 0
            ' The maximum equals the chosen count, so with 5 rows the label steps "1 / 5" to "5 /
            ' 5" and the bar ends full.
            ProgressBar1.Maximum = GridDoc.ChosenRows.Count

            intCountOK = 0
            intCountErr = 0
            intCurRow = GridDoc.CurrentRowIndex

            Dim lstRows As System.Collections.Generic.List(Of System.Windows.Forms.DataGridViewRow) = GridDoc.ChosenRows
            Dim i As Integer = 0
            GridDoc.ChooseRow(GridDoc.CurrentRowIndex, False)
            Do While i < lstRows.Count
                ProgressBar1.Value = ProgressBar1.Value + 1
                LbCount.Text = ProgressBar1.Value.ToString() & " / " & ProgressBar1.Maximum.ToString()
                ' Lets the progress bar and counter repaint between rows. Other queued UI events
                ' can also run during the loop.
                System.Windows.Forms.Application.DoEvents()

                ' Passes the row's grid index, not its position in the chosen list.
                If MakeUVED_SELECTED(lstRows(i).Index) Then
                    intCountOK = intCountOK + 1
                Else
                    intCountErr = intCountErr + 1
                    If MsgBox("Продолжить формирование уведомлений ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, Text) <> MsgBoxResult.Ok Then
                        Exit Do
                    End If
                End If
                i = i + 1
            Loop

            ProgressBar1.Value = 0
            ProgressBar1.Visible = False
            ' Clears every choice and puts the cursor back on the row that was current before the
            ' run, even if the loop was cancelled.
            GridDoc.ChooseAllRows(False)
            GridDoc.SetCurrentRow(intCurRow)
            LbNAMER.Visible = True

            ' With zero successes only the "not done" text is shown, even when errors occurred.
            ' Otherwise the success count is shown, plus the error count when it is above zero.
            If intCountOK = 0 Then
                strMsg = "Формирование Уведомлений о скором наступлении ожидаемых сроков не выполнено."
            Else
                strMsg = "Формирование Уведомлений о скором наступлении ожидаемых сроков выполнено." & vbCrLf & vbCrLf & "Успешно сформировано уведомлений: " & intCountOK.ToString()
                If intCountErr > 0 Then
                    strMsg = strMsg & vbCrLf & "Не сформировано уведомлений из-за ошибок: " & intCountErr.ToString()
                End If
            End If
            Beep()
            MsgBox(strMsg, MsgBoxStyle.Information, Text)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every enabled step succeeded. A missing template or a copy, print,
    ''' PDF or log failure returns False, after a message for the file steps.
    ''' </summary>
    Private Function MakeUVED_SELECTED(ByVal intRowIndex As Integer) As Boolean
        Dim strFileTemplate As String = ""
        Dim strFileName As String = ""
        Dim strFileTemp As String = ""
        Dim strFileLetter As String = ""

        Common.gPathTemplate = TxtTemplatePath.Text
        ' A trailing backslash is stripped so joining with "\" gives a single separator.
        If Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\" Then
            Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
        End If
        strFileTemplate = Common.gPathTemplate & "\TEMPLATE_UVED_ALL_173_19_1_181I.DOC"

        Try
            If Not File.Exists(strFileTemplate) Then
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbCrLf & strFileTemplate, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Return False
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbCrLf & strFileTemplate & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return False
        End Try

        ' The stripped temp path is written back to Common.gPathTemp, so Preview and later rows
        ' see the normalized value.
        If Common.gPathTemp.Substring(Common.gPathTemp.Length - 1, 1) = "\" Then
            Common.gPathTemp = Common.gPathTemp.Substring(0, Common.gPathTemp.Length - 1)
        End If

        strFileName = MakeFileNameUVED(intRowIndex)
        strFileTemp = Common.gPathTemp & "\" & strFileName
        ' The full temp path is cut to 250 characters.
        If strFileTemp.Trim().Length > 250 Then
            strFileTemp = strFileTemp.Substring(0, 250)
        End If

        Try
            ' Removes any leftover file from an earlier run. A failed delete is ignored, and a
            ' file that stays locked shows up as the copy error below.
            Kill(strFileTemp)
        Catch ex As Exception
        End Try

        Try
            FileCopy(strFileTemplate, strFileTemp)
        Catch ex As Exception
            Beep()
            ' If the target still exists, the copy most likely failed on a locked file, so the
            ' message points to a notice open for viewing.
            If File.Exists(strFileTemp) Then
                MsgBox("Внимание!" & vbCrLf & "Возможно открыто уведомление на просмотр." & vbCrLf & vbCrLf & "Ошибка при копировании файла шаблона " & vbCrLf & strFileTemplate & vbCrLf & "в каталог для временных файлов в файл " & vbCrLf & strFileTemp, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & strFileTemplate & vbCrLf & "в каталог для временных файлов в файл " & vbCrLf & strFileTemp & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
            Return False
        End Try

        Set_Find_Replace_StuctArray(intRowIndex)

        If GALDELIX.ReplaceInWordDocStruct(strFileTemp, aStructReplWord, True) = 0 AndAlso Set_173_19_1_Table(strFileTemp, intRowIndex) Then
            ' A nonzero print result fails the row before anything is saved or logged.
            If chkboxToPrint.Checked AndAlso GALDELIX.PrintWordDoc(strFileTemp, True) <> 0 Then
                Return False
            End If

            If chkboxToFile.Checked Then
                Common.gPathLetters = TxtFilePath.Text
                If Common.gPathLetters.Substring(Common.gPathLetters.Length - 1, 1) = "\" Then
                    Common.gPathLetters = Common.gPathLetters.Substring(0, Common.gPathLetters.Length - 1)
                End If
                strFileLetter = Common.gPathLetters & "\" & strFileName

                ' When the letters path equals the temp path, the temp file already is the saved
                ' DOC, so the copy is skipped. `And` evaluates both sides, but neither has side
                ' effects.
                If strFileTemp.Trim() <> strFileLetter.Trim() And rbtnDOC.Checked Then
                    Try
                        Try
                            Kill(strFileLetter)
                        Catch ex As Exception
                        End Try
                        FileCopy(strFileTemp, strFileLetter)
                    Catch ex As Exception
                        Beep()
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbCrLf & strFileTemp & vbCrLf & "в каталог для писем и уведомлений в файл " & vbCrLf & strFileLetter & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Return False
                    End Try
                End If

                If rbtnPDF.Checked Then
                    Dim strFilePdf As String = strFileLetter.Trim()
                    ' The PDF name is the DOC name with the extension swapped. String.Replace is
                    ' case-sensitive, so only an upper-case ".DOC" changes.
                    strFilePdf = strFilePdf.Replace(".DOC", ".PDF")
                    ' A failed PDF export shows a message and fails the notice before it is logged.
                    If GALDELIX.ExportWordDocToPDF(strFileTemp, True, strFilePdf) <> 0 Then
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbCrLf & strFileTemp & vbCrLf & "в каталог для писем и уведомлений в файл " & vbCrLf & strFilePdf, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Return False
                    End If
                End If
            End If

            If chkboxToLog.Checked Then
                ' strFileLetter is set only when saving to file is on. With logging alone the path
                ' passed to WriteToLog is empty.
                Dim strFileLog As String = strFileLetter.Trim()
                If rbtnPDF.Checked Then
                    strFileLog = strFileLog.Replace(".DOC", ".PDF")
                End If
                If Not WriteToLog(intRowIndex, strFileLog.Trim()) Then
                    Return False
                End If
                ' DATE_MAKE is updated in the grid only after the log write succeeds, so the grid
                ' shows which notices were logged.
                GridDoc.Rows(intRowIndex).Cells("DATE_MAKE").Value = DateTime.Now
            End If
        Else
            Return False
        End If

        Try
            ' Reached only on success. Errors while deleting are ignored. A DOC saved into the
            ' temp folder itself is the notice, so it stays.
            If Not (chkboxToFile.Checked AndAlso rbtnDOC.Checked AndAlso strFileTemp.Trim = strFileLetter.Trim) Then
                Kill(strFileTemp)
            End If
        Catch ex As Exception
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Locks the four settings groups together. SetFormEnabled below is its counterpart and unlocks
    ''' the same four.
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
    ''' Builds the notice for the current row only and opens it in a viewer. Nothing is printed,
    ''' saved, logged or marked in DATE_MAKE.
    ''' </summary>
    Private Sub Preview()
        If GridDoc.CurrentRowIndex >= 0 Then
            Dim strFileTemplate As String = ""
            Dim strFile As String = ""

            ' Unlike MakeUVED_SELECTED, this checks for an empty template folder and moves focus
            ' to the browse button.
            If TxtTemplatePath.Text.Trim().Length = 0 Then
                Beep()
                MsgBox("Не указан каталог с шаблонами уведомлений.", MsgBoxStyle.Exclamation, Text)
                BtnFolderTemplateBrowser.Focus()
                Exit Sub
            End If

            Common.gPathTemplate = TxtTemplatePath.Text
            If Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\" Then
                Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
            End If
            strFileTemplate = Common.gPathTemplate & "\TEMPLATE_UVED_ALL_173_19_1_181I.DOC"

            Try
                If Not File.Exists(strFileTemplate) Then
                    Beep()
                    MsgBox("Не найден файл с шаблоном уведомления:" & vbCrLf & strFileTemplate, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbCrLf & strFileTemplate & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End Try

            If Common.gPathTemp.Trim().Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If

            If Common.gPathTemp.Substring(Common.gPathTemp.Length - 1, 1) = "\" Then
                Common.gPathTemp = Common.gPathTemp.Substring(0, Common.gPathTemp.Length - 1)
            End If

            Try
                ' Creation errors are ignored. If the folder still doesn't exist, the next check
                ' leaves strDirPreview unchanged.
                If Not Directory.Exists(Common.gPathTemp & "\_Preview") Then
                    Directory.CreateDirectory(Common.gPathTemp & "\_Preview")
                End If
            Catch ex As Exception
            End Try

            If Directory.Exists(Common.gPathTemp & "\_Preview") Then
                ' strDirPreview is a field. It is set only when the folder exists and is never
                ' cleared here, so a value from an earlier call carries over.
                strDirPreview = Common.gPathTemp & "\_Preview"
            End If

            ' Falls back to the temp folder itself when no preview folder has been recorded.
            Dim strDir As String = IIf(strDirPreview.Trim().Length > 0, strDirPreview, Common.gPathTemp)

            strFile = MakeFileNameUVED(GridDoc.CurrentRowIndex)
            strFile = strDir & "\" & strFile

            Try
                ' Deletes an earlier preview of the same notice. If that file is open, the delete
                ' fails silently and the copy below reports it.
                Kill(strFile)
            Catch ex As Exception
            End Try

            Try
                FileCopy(strFileTemplate, strFile)
            Catch ex As Exception
                Beep()
                If File.Exists(strFile) Then
                    MsgBox("Внимание! Возможно уведомление уже открыто на просмотр." & vbCrLf & vbCrLf & "Ошибка при копировании файла шаблона " & vbCrLf & strFileTemplate & vbCrLf & "в каталог для временных файлов в файл " & vbCrLf & strFile, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Else
                    MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & strFileTemplate & vbCrLf & "в каталог для временных файлов в файл " & vbCrLf & strFile & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
                Exit Sub
            End Try

            Set_Find_Replace_StuctArray(GridDoc.CurrentRowIndex)

            ' The viewer opens only when both the placeholder replacement and the table fill
            ' succeed. No message is shown here when either fails.
            If GALDELIX.ReplaceInWordDocStruct(strFile, aStructReplWord, True) = 0 AndAlso Set_173_19_1_Table(strFile, GridDoc.CurrentRowIndex) Then
                VK.ShowByViewerFromReestr(strFile, Me.Handle, False)
            End If
        End If
    End Sub

End Class

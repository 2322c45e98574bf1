' Loads rows into the GridDoc grid through the stored procedure dbo.PS_SELECT_UVED_ENDPS, using
' the form's filter controls, and then turns grid rows into letters built from a Word template.
' For each letter, TEMPLATE_UVED_ENDPS_181I.DOC is copied into the temp folder.
' Set_Find_Replace_StuctArray then fills the shared aStructReplWord array from one grid row, and
' ReplaceInWordDocStruct applies that array to the copy. MakeUVED_ENDPS walks the chosen rows and
' calls MakeUVED_ENDPS_SELECTED for each one, which can print the letter, save it as DOC or PDF
' and write a log entry. Preview builds one letter for the current row in a _Preview subfolder and
' opens it. GridDocCount, set by FillGrid, gates the batch run, and the replacement array has to
' be rebuilt for each row just before the Word call.
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.OleDb
Imports BCCAS
Imports VK.GLOBAL
Imports VK.CLS_VALUTA
Imports System.IO
Imports System.Data.SqlClient
Imports ClosedXML.Excel

Partial Public Class FrmUVED_ENDPS
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Turns the filter controls into procedure parameters, runs the query and rebinds the grid. It
    ''' also updates the counter label, the client-name label and the Preview/Make buttons. The
    ''' no-data message appears only when pFlagShowMsg is False, so callers pass True to stay silent
    ''' on an empty result.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)

        Try

            ' Labels and GridDocCount are reset first, so a failed query leaves them showing an
            ' empty state rather than the previous result.
            LbCount.Text = ""
            LbNAMER.Text = ""
            GridDocCount = 0

            Dim IntRESIDENT_ID As Integer = 0
            Dim strKodContract As String = ""
            Dim intStatusUVED As Short = 0
            Dim shSaldo As Short = 0

            ' Index 0 of the residents combo selects no resident, so combo index k maps to row k-1
            ' of DS_Residents; for example, SelectedIndex 3 reads row 2. When no resident is
            ' picked, the ID stays 0 and is later sent as DBNull.
            If cmbResidents.SelectedIndex > 0 Then
                IntRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")
            End If
            If cmbKodContract.SelectedIndex > 0 Then
                ' Only the first character of the combo text is passed as the contract type code.
                strKodContract = Mid(cmbKodContract.Text, 1, 1)
            End If


            ' Any index other than 1 or 2 leaves the status at 0.
            Select Case CmbStatusUved.SelectedIndex
                Case 1 : intStatusUVED = 1  ' неявл-я

                Case 2 : intStatusUVED = 2  ' явл-я
            End Select


            ' Maps the saldo radio buttons to the procedure's codes: all is 0, null is 1, plus is
            ' 2, not-null is 4, and any other button (the last one) is 3.
            If rbtnAll.Checked Then
                shSaldo = 0
            ElseIf rbtnNull.Checked Then
                shSaldo = 1
            ElseIf rbtnNotNull.Checked Then
                shSaldo = 4
            ElseIf rbtnPlus.Checked Then
                shSaldo = 2
            Else
                shSaldo = 3
            End If

            Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_UVED_ENDPS", CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                ' Each optional filter is sent as DBNull when it is empty or unset, and that is
                ' how the procedure receives "no filter".
                .AddWithValue("@RESIDENT_ID", IIf(IntRESIDENT_ID > 0, IntRESIDENT_ID, DBNull.Value))
                .AddWithValue("@PS_TYPE", If(strKodContract.Trim.Length > 0, strKodContract, DBNull.Value))
                ' Date boxes are parsed with the dd.MM.yyyy pattern; for example, "01.03.2020"
                ' becomes 1 March 2020.
                .AddWithValue("@D_BEG", If(txtD_END_BEG.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(txtD_END_BEG.Text.Trim, "dd.MM.yyyy")), DBNull.Value))
                .AddWithValue("@D_END", If(txtD_END_END.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(txtD_END_END.Text.Trim, "dd.MM.yyyy")), DBNull.Value))
                .AddWithValue("@STATUS_UVED", intStatusUVED)
                .AddWithValue("@SALDO", shSaldo)
                .AddWithValue("@D_CALC", If(txtD_CALC.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(txtD_CALC.Text.Trim, "dd.MM.yyyy")), DBNull.Value))
                .AddWithValue("@PR_REZ", CInt(PR_REZ))
                .AddWithValue("@PR_NOTREZ", CInt(PR_NOTREZ))
                .AddWithValue("@TYPE_B", CInt(TYPE_B))
                .AddWithValue("@TYPE_F", CInt(TYPE_F))
                .AddWithValue("@TYPE_I", CInt(TYPE_I))
                .AddWithValue("@TYPE_P", CInt(TYPE_P))
                .AddWithValue("@TYPE_U", CInt(TYPE_U))
                .AddWithValue("@UID", Current.User.UID)
                ' The report name is trimmed and upper-cased before it is sent, and an empty name
                ' becomes DBNull.
                .AddWithValue("@REPORT_NAME", IIf(NameReport.Trim.Length > 0, NameReport.Trim.ToUpper, DBNull.Value))
            End With

            Dim err As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)

            ' On any non-success status, an error box is shown and the grid keeps its previous
            ' data source.
            If err.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", err.Error, Me.Text)
                Exit Sub
            End If

            GridDoc.UpdateDataSource(err.DT)
            GridDocCount = GridDoc.RowCount

            ' The counter reads current/total; for example, 3 rows with the cursor on index 0
            ' gives "1 / 3", and an empty result gives "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            LbNAMER.Text = ""
            If GridDocCount > 0 Then
                LbNAMER.Text = IIf(GridDocCount = 0, "", _
                IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").Formattedvalue.ToString))
            End If


            ' Preview and Make are enabled only when at least one row came back.
            If GridDocCount > 0 Then
                btnPreview.Enabled = True : btnMake.Enabled = True
            Else
                btnPreview.Enabled = False : btnMake.Enabled = False
                If pFlagShowMsg = False Then _
                MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
            End If

            ' Audit users can still preview, but Make is always turned off for them, whatever the
            ' row count.
            If Current.User.IsAUDIT Then btnMake.Enabled = False

        Catch ex As Exception
            MsgError("Ошибка при отборе УК." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
        Finally
            ' The Finally block closes gConString on every path, including the early Exit Sub
            ' after a query error.
            gConString.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Batch driver that creates a letter for each chosen grid row, shows progress, lets the user
    ''' stop after a failure, and ends with a summary box.
    ''' </summary>
    Private Sub MakeUVED_ENDPS()

        ' GridDocCount comes from FillGrid, so nothing runs until a query has returned rows.
        If GridDocCount <= 0 Then Exit Sub

        Dim lngCount_UVED_ENDPS As Integer = 0
        Dim lngCountErr_UVED_ENDPS As Integer = 0
        Dim intRowIndexCurr As Integer = 0
        Dim strMsg As String = ""

        ' The temp folder is checked before any progress UI is shown, so a missing folder leaves
        ' the form untouched.
        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If

        LbNAMER.Visible = False
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ' One progress step per chosen row; the bar and the label both advance before each row is
        ' processed.
        ProgressBar1.Maximum = GridDoc.ChosenRows.Count

        lngCount_UVED_ENDPS = 0
        lngCountErr_UVED_ENDPS = 0
        ' The current row is remembered so it can be restored after the batch clears the row
        ' choices.
        intRowIndexCurr = GridDoc.CurrentRowIndex

        Dim aSelectedRows As List(Of DataGridViewRow) = GridDoc.ChosenRows
        Dim i As Integer = 0
        ' ChooseRow is called only after the chosen-row list has been taken.
        GridDoc.ChooseRow(GridDoc.CurrentRowIndex, False)

        Do While i < aSelectedRows.Count

            ProgressBar1.Value = ProgressBar1.Value + 1
            LbCount.Text = ProgressBar1.Value.ToString & " / " & ProgressBar1.Maximum.ToString
            ' DoEvents lets the progress bar and label repaint between letters, because the loop
            ' runs on the UI thread.
            Application.DoEvents()

            If MakeUVED_ENDPS_SELECTED(aSelectedRows(i).Index) Then
                lngCount_UVED_ENDPS += 1
            Else
                lngCountErr_UVED_ENDPS += 1
                ' After a failed row, any answer other than OK ends the loop, and rows after it
                ' are not attempted or counted.
                If MsgBox("Продолжить формирование писем ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, Me.Text) <> MsgBoxResult.Ok Then Exit Do
            End If

            i += 1
        Loop

        ProgressBar1.Value = 0 : ProgressBar1.Visible = False
        ' Clears all row choices and puts the cursor back on the row that was current before the
        ' batch started.
        GridDoc.ChooseAllRows(False)
        GridDoc.SetCurrentRow(intRowIndexCurr)
        LbNAMER.Visible = True

        ' When no letter succeeded, only the "not done" text is shown, even if errors were
        ' counted; the error count is added only when at least one letter succeeded.
        If (lngCount_UVED_ENDPS) = 0 Then
            strMsg = "Формирование Писем с информацией об истекших УК не выполнено."
        Else
            strMsg = "Формирование Писем с информацией об истекших УК выполнено." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                    "Успешно сформировано писем: " & (lngCount_UVED_ENDPS).ToString
            If (lngCountErr_UVED_ENDPS) > 0 Then
                strMsg = strMsg & Chr(13) & Chr(10) & "Не сформировано писем из-за ошибок: " & (lngCountErr_UVED_ENDPS).ToString
            End If
        End If

        Beep()
        MsgBox(strMsg, MsgBoxStyle.Information, Me.Text)

    End Sub

    ''' <summary>
    ''' Builds, outputs and logs the letter for one grid row. The template is copied into the temp
    ''' folder and the row's placeholders are replaced; the result is then optionally printed, saved
    ''' as DOC or PDF and logged. The temp copy is deleted at the end. The function returns True
    ''' only when every enabled step succeeded.
    ''' </summary>
    Private Function MakeUVED_ENDPS_SELECTED(ByVal intRowIndex As Integer) As Boolean

        ' The result defaults to False, so every early Exit Function reports failure to
        ' MakeUVED_ENDPS.
        MakeUVED_ENDPS_SELECTED = False
        Dim strPathFileTemplate As String = ""
        Dim strFileName As String = ""
        Dim strFullFileNameTemp As String = ""
        Dim strFullFileNameLetters As String = ""

        gPathTemplate = TxtTemplatePath.Text.Trim
        ' Strips one trailing backslash so the path joins below do not produce a doubled
        ' separator.
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)

        strPathFileTemplate = gPathTemplate & "\" & "TEMPLATE_UVED_ENDPS_181I.DOC"

        Try
            If Not File.Exists(strPathFileTemplate) Then
                MakeUVED_ENDPS_SELECTED = False
                Beep()
                MsgBox("Не найден файл с шаблоном письма:" & Chr(13) & Chr(10) & strPathFileTemplate, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Function
            End If
        Catch ex As Exception
            MakeUVED_ENDPS_SELECTED = False
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном письма:" & Chr(13) & Chr(10) & strPathFileTemplate & Chr(13) & Chr(10) & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try


        If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)

        ' The temp file is named by MakeFileNameUVED for this row, and the same name is reused in
        ' the letters folder.
        strFileName = MakeFileNameUVED(intRowIndex)
        strFullFileNameTemp = gPathTemp & "\" & strFileName

        ' The temp path is cut to its first 250 characters; for example, a 260-character path
        ' keeps only characters 1 to 250.
        If strFullFileNameTemp.Trim.Length > 250 Then
            strFullFileNameTemp = strFullFileNameTemp.Substring(0, 250)
        End If

        Try
            ' Removes any leftover copy from an earlier run. Errors are ignored, for example when
            ' the file does not exist.
            Kill(strFullFileNameTemp)
        Catch ex As Exception
        End Try

        Try
            FileCopy(strPathFileTemplate, strFullFileNameTemp)
        Catch ex As Exception
            MakeUVED_ENDPS_SELECTED = False
            Beep()
            ' If the target still exists after the copy failed, the delete above could not remove
            ' it, so the message suggests the letter is open in a viewer.
            If File.Exists(strFullFileNameTemp) Then
                MsgBox("Внимание!" & Chr(13) & Chr(10) & _
                        "Возможно открыто письмо на просмотр." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                        "Ошибка при копировании файла шаблона " & Chr(13) & Chr(10) & _
                        strPathFileTemplate & _
                        Chr(13) & Chr(10) & _
                        "в каталог для временных файлов в файл " & Chr(13) & Chr(10) & _
                        strFullFileNameTemp _
                        , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " & Chr(13) & Chr(10) & _
                        strPathFileTemplate & _
                        Chr(13) & Chr(10) & _
                        "в каталог для временных файлов в файл " & Chr(13) & Chr(10) & _
                        strFullFileNameTemp & _
                        Chr(13) & Chr(10) & _
                        ex.ToString _
                        , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
            Exit Function
        End Try

        ' Must run before ReplaceInWordDocStruct, because it rebuilds the shared aStructReplWord
        ' array for this row.
        Call Set_Find_Replace_StuctArray(intRowIndex)

        ' A return of 0 from ReplaceInWordDocStruct is treated as success; any other value sends
        ' control to the Else branch and returns False.
        If ReplaceInWordDocStruct(strFullFileNameTemp, aStructReplWord, True) = 0 Then

            If chkboxToPrint.Checked Then
                ' A nonzero result from PrintWordDoc fails the row, and the DOC/PDF and log steps
                ' are then skipped.
                If PrintWordDoc(strFullFileNameTemp, True) <> 0 Then
                    MakeUVED_ENDPS_SELECTED = False : Exit Function
                End If
            End If


            If chkboxToFile.Checked Then

                gPathLetters = TxtFilePath.Text
                If gPathLetters.Substring(gPathLetters.Length - 1, 1) = "\" Then gPathLetters = gPathLetters.Substring(0, gPathLetters.Length - 1)

                strFullFileNameLetters = gPathLetters & "\" & strFileName

                ' The DOC copy is made only when the letters path differs from the temp path. When
                ' they are equal, the filled temp file already is the letter.
                If (strFullFileNameTemp.Trim <> strFullFileNameLetters.Trim) And rbtnDOC.Checked Then
                    Try
                        ' An existing letter with the same name is deleted first, ignoring errors,
                        ' so that FileCopy writes a fresh file.
                        Try : Kill(strFullFileNameLetters) : Catch ex As Exception : End Try
                        FileCopy(strFullFileNameTemp, strFullFileNameLetters)
                    Catch ex As Exception
                        MakeUVED_ENDPS_SELECTED = False
                        Beep()
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & Chr(13) & Chr(10) & _
                            strFullFileNameTemp & _
                            Chr(13) & Chr(10) & _
                            "в каталог для писем и уведомлений в файл " & Chr(13) & Chr(10) & _
                            strFullFileNameLetters & _
                            Chr(13) & Chr(10) & _
                            ex.ToString _
                            , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Function
                    End Try
                End If


                If rbtnPDF.Checked Then
                    Dim strFullFileNameLettersPDF As String = strFullFileNameLetters.Trim
                    ' The PDF target is the letters-folder name with an upper-case ".DOC" replaced
                    ' by ".PDF"; a name in any other case keeps its extension.
                    strFullFileNameLettersPDF = strFullFileNameLettersPDF.Replace(".DOC", ".PDF")
                    ' For PDF, no DOC copy is made; the export reads the filled temp file and
                    ' writes straight into the letters folder.
                    If ExportWordDocToPDF(strFullFileNameTemp, True, strFullFileNameLettersPDF) <> 0 Then
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & Chr(13) & Chr(10) & _
                               strFullFileNameTemp & _
                               Chr(13) & Chr(10) & _
                               "в каталог для писем и уведомлений в файл " & Chr(13) & Chr(10) & _
                               strFullFileNameLettersPDF _
                               , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        MakeUVED_ENDPS_SELECTED = False : Exit Function
                    End If
                End If
            End If

            If chkboxToLog.Checked Then
                ' The logged path follows the chosen format. When saving to file is off,
                ' strFullFileNameLetters is still empty, so an empty path is logged.
                Dim strFullFileNameLettersOld As String = strFullFileNameLetters.Trim
                If rbtnPDF.Checked Then
                    strFullFileNameLettersOld = strFullFileNameLettersOld.Replace(".DOC", ".PDF")
                End If
                ' WriteToLog returning 0 means success. Only then is DATE_MAKE in the grid row set
                ' to now, so the grid shows the new date without another query.
                Dim ind As Integer = WriteToLog(intRowIndex, strFullFileNameLettersOld.Trim)
                If ind <> 0 Then
                    MakeUVED_ENDPS_SELECTED = False : Exit Function
                Else
                    GridDoc.Rows(intRowIndex).Cells("DATE_MAKE").Value = Date.Now
                End If
            End If

        Else
            MakeUVED_ENDPS_SELECTED = False
            Exit Function
        End If

        Try
            ' The temp copy is removed only after every step succeeded. Any earlier exit leaves
            ' the filled file in the temp folder, and the next run for the same row deletes it
            ' first.
            ' A DOC letter written straight into the temp folder is that file, so it is kept.
            If rbtnDOC.Checked = False OrElse strFullFileNameTemp.Trim <> strFullFileNameLetters.Trim Then Kill(strFullFileNameTemp)
        Catch ex As Exception
        End Try

        MakeUVED_ENDPS_SELECTED = True

    End Function

    ''' <summary>
    ''' Switches off the same four group boxes that SetFormEnabled switches back on.
    ''' </summary>
    Private Sub SetFormDisabled()
        GbTuner.Enabled = False : GbUslOtbora.Enabled = False
        GbContent.Enabled = False : GBTypeDoing.Enabled = False
    End Sub

    Private Sub SetFormEnabled()
        GbTuner.Enabled = True : GbUslOtbora.Enabled = True
        GbContent.Enabled = True : GBTypeDoing.Enabled = True
    End Sub


#Region "Preview"

    ''' <summary>
    ''' Builds the letter for the current grid row, using the same template and placeholder steps as
    ''' MakeUVED_ENDPS_SELECTED, and opens it for viewing. The filled copy is left in place rather
    ''' than deleted.
    ''' </summary>
    Private Sub Preview()

        ' A negative current index means the grid has no rows.
        If GridDoc.CurrentRowIndex < 0 Then Exit Sub 'истекших УК не найдено

        Dim strPathFileTemplate As String = ""
        Dim strFullFileNameTemp As String = ""

        ' The template folder is checked for emptiness here before the trailing-backslash trim.
        If TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep() : MsgBox("Не указан каталог с шаблонами писем.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderTemplateBrowser.Focus() : Exit Sub
        End If

        gPathTemplate = TxtTemplatePath.Text.Trim
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)

        strPathFileTemplate = gPathTemplate & "\" & "TEMPLATE_UVED_ENDPS_181I.DOC"

        Try
            If Not File.Exists(strPathFileTemplate) Then
                Beep()
                MsgBox("Не найден файл с шаблоном письма:" & Chr(13) & Chr(10) & strPathFileTemplate, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном письма:" & Chr(13) & Chr(10) & strPathFileTemplate & Chr(13) & Chr(10) & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try


        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If

        If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)

        Try
            ' Errors while creating the _Preview folder are ignored, and the existence check after
            ' it decides which folder is used.
            If Not Directory.Exists(gPathTemp & "\_Preview") Then Directory.CreateDirectory(gPathTemp & "\_Preview")
        Catch ex As Exception
        End Try
        ' strDirPreview is set only when the subfolder exists; otherwise it keeps whatever value
        ' it held before.
        If Directory.Exists(gPathTemp & "\_Preview") Then strDirPreview = gPathTemp & "\_Preview"


        ' Falls back to the plain temp folder when strDirPreview is empty.
        Dim strFullDirTemp As String = IIf(strDirPreview.Trim.Length > 0, strDirPreview, gPathTemp)

        strFullFileNameTemp = MakeFileNameUVED(GridDoc.CurrentRowIndex)
        strFullFileNameTemp = strFullDirTemp & "\" & strFullFileNameTemp

        Try
            ' A previous preview of the same row is removed first, and errors are ignored.
            Kill(strFullFileNameTemp)
        Catch ex As Exception
        End Try

        Try
            FileCopy(strPathFileTemplate, strFullFileNameTemp)
        Catch ex As Exception
            Beep()
            If File.Exists(strFullFileNameTemp) Then
                MsgBox("Внимание! Возможно письмо уже открыто на просмотр." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                        "Ошибка при копировании файла шаблона " & Chr(13) & Chr(10) & _
                        strPathFileTemplate & _
                        Chr(13) & Chr(10) & _
                        "в каталог для временных файлов в файл " & Chr(13) & Chr(10) & _
                        strFullFileNameTemp _
                        , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " & Chr(13) & Chr(10) & _
                        strPathFileTemplate & _
                        Chr(13) & Chr(10) & _
                        "в каталог для временных файлов в файл " & Chr(13) & Chr(10) & _
                        strFullFileNameTemp & _
                        Chr(13) & Chr(10) & _
                        ex.ToString _
                        , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
            Exit Sub
        End Try

        Call Set_Find_Replace_StuctArray(GridDoc.CurrentRowIndex)
        ' When replacement fails, nothing is opened; no message is shown here.
        If ReplaceInWordDocStruct(strFullFileNameTemp, aStructReplWord, True) <> 0 Then Exit Sub
        ' The filled file is passed to ShowByViewerFromReestr along with this form's handle.
        ShowByViewerFromReestr(strFullFileNameTemp, Me.Handle, False)
    End Sub

    ''' <summary>
    ''' Rebuilds aStructReplWord as placeholder/value pairs for one grid row. The pairs come from
    ''' the row's formatted cells, the bank-wide global values and the form's signer fields. Both
    ''' MakeUVED_ENDPS_SELECTED and Preview rely on it having run just before
    ''' ReplaceInWordDocStruct.
    ''' </summary>
    Private Sub Set_Find_Replace_StuctArray(ByVal intRowIndex As Integer)

        Dim strTELEX As String = ""
        Dim strNAMER As String = ""
        Dim strNAMER_S As String = ""
        Dim strINN As String = ""
        Dim strKPP As String = ""
        Dim strPOST_ADRESS As String = ""
        Dim strSERVICE_OFFICE As String = ""
        Dim strN_PS As String = ""
        Dim strD_PS As String = ""
        Dim strN_KONTR As String = ""
        Dim strD_KONTR As String = ""
        Dim strKVALK As String = ""
        Dim strSUMK As String = ""
        Dim strD_END As String = ""
        Dim strD_CLOSE As String = ""
        Dim strSALDO As String = ""
        Dim strNAMEP As String = ""
        Dim strKODS As String = ""

        ' ReDim without Preserve discards the previous row's pairs, so nothing carries over
        ' between letters.
        ReDim aStructReplWord(0)

        ' Values come from FormattedValue, so the letter shows the grid's display formatting
        ' rather than the raw data values.
        strTELEX = GridDoc.Rows(intRowIndex).Cells("TELEX").Formattedvalue.ToString.Trim
        strNAMER = GridDoc.Rows(intRowIndex).Cells("NAMER").Formattedvalue.ToString.Trim
        strNAMER_S = GridDoc.Rows(intRowIndex).Cells("NAMER_S").Formattedvalue.ToString.Trim
        strINN = GridDoc.Rows(intRowIndex).Cells("INN").Formattedvalue.ToString.Trim
        strKPP = GridDoc.Rows(intRowIndex).Cells("KPP").Formattedvalue.ToString.Trim
        strPOST_ADRESS = GridDoc.Rows(intRowIndex).Cells("POST_ADRESS").Formattedvalue.ToString.Trim
        strSERVICE_OFFICE = GridDoc.Rows(intRowIndex).Cells("SERVICE_OFFICE").Formattedvalue.ToString.Trim

        strN_PS = GridDoc.Rows(intRowIndex).Cells("N_PS").Formattedvalue.ToString.Trim
        strD_PS = GridDoc.Rows(intRowIndex).Cells("D_PS").Formattedvalue.ToString.Trim

        strN_KONTR = GridDoc.Rows(intRowIndex).Cells("N_KONTR").Formattedvalue.ToString.Trim
        strD_KONTR = GridDoc.Rows(intRowIndex).Cells("D_KONTR").Formattedvalue.ToString.Trim


        strKVALK = GridDoc.Rows(intRowIndex).Cells("KVALK").Formattedvalue.ToString.Trim
        strSUMK = GridDoc.Rows(intRowIndex).Cells("SUMK").Formattedvalue.ToString.Trim

        ' A zero contract sum, in any of the three forms checked ("0.00", "0,00" or "0"), is
        ' written into the letter as the text "БС" instead of a number.
        If strSUMK = "0.00" Or strSUMK = "0,00" Or strSUMK = "0" Then
            strSUMK = "БС"
        End If

        strD_END = GridDoc.Rows(intRowIndex).Cells("D_END").Formattedvalue.ToString.Trim

        strD_CLOSE = GridDoc.Rows(intRowIndex).Cells("D_CLOSE").Formattedvalue.ToString.Trim

        strSALDO = GridDoc.Rows(intRowIndex).Cells("SALDO").Formattedvalue.ToString.Trim

        ' A bare "0" saldo is shown as "0.00". Other values keep their grid formatting.
        If strSALDO = "0" Then
            strSALDO = "0.00"
        End If

        strNAMEP = GridDoc.Rows(intRowIndex).Cells("NAMEP").Formattedvalue.ToString.Trim

        strKODS = GridDoc.Rows(intRowIndex).Cells("KODS").Formattedvalue.ToString.Trim

        ReDim aStructReplWord(0)

        ' The array gets 30 slots (indices 0 to 29); indices 0 to 27 are filled below.
        ReDim aStructReplWord(29)

        ' Each FindString must match the bracketed placeholder text in the template exactly,
        ' because it is searched for as written.
        aStructReplWord(0).FindString = "[полное наименование банка]"                         : aStructReplWord(0).ReplString = gBankName.Trim
        aStructReplWord(1).FindString = "[краткое наименование банка]"                         : aStructReplWord(1).ReplString = gBankName_S.Trim
        aStructReplWord(2).FindString = "[международное наименование банка]"                   : aStructReplWord(2).ReplString = gBankName_F.Trim

        aStructReplWord(3).FindString = "[обслуживающий офис банка]"                           : aStructReplWord(3).ReplString = strSERVICE_OFFICE

        aStructReplWord(4).FindString = "[юридический адрес банка]"                            : aStructReplWord(4).ReplString = gBankAdres.Trim
        aStructReplWord(5).FindString = "[почтовый адрес банка]"                               : aStructReplWord(5).ReplString = gBankPostAdres.Trim

        aStructReplWord(6).FindString = "[полное наименование клиента]"                       : aStructReplWord(6).ReplString = strNAMER
        aStructReplWord(7).FindString = "[краткое наименование клиента]"                      : aStructReplWord(7).ReplString = strNAMER_S
        aStructReplWord(8).FindString = "[базовый идентификатор клиента]"                     : aStructReplWord(8).ReplString = strTELEX

        aStructReplWord(9).FindString = "[ИНН клиента]"                                       : aStructReplWord(9).ReplString = strINN
        aStructReplWord(10).FindString = "[КПП клиента]"                                       : aStructReplWord(10).ReplString = strKPP

        aStructReplWord(11).FindString = "[почтовый адрес клиента]"                           : aStructReplWord(11).ReplString = strPOST_ADRESS

        aStructReplWord(12).FindString = "[номер УК]"                                          : aStructReplWord(12).ReplString = strN_PS
        aStructReplWord(13).FindString = "[дата УК]"                                           : aStructReplWord(13).ReplString = strD_PS

        aStructReplWord(14).FindString = "[номер контракта]"                                   : aStructReplWord(14).ReplString = strN_KONTR
        aStructReplWord(15).FindString = "[дата контракта]"                                    : aStructReplWord(15).ReplString = strD_KONTR

        aStructReplWord(16).FindString = "[код валюты контракта]"                              : aStructReplWord(16).ReplString = strKVALK
        aStructReplWord(17).FindString = "[сумма контракта]"                                   : aStructReplWord(17).ReplString = strSUMK

        aStructReplWord(18).FindString = "[дата завершения исполнения обязательств]"          : aStructReplWord(18).ReplString = strD_END
        aStructReplWord(19).FindString = "[дата снятия с учета УК]"                            : aStructReplWord(19).ReplString = strD_CLOSE

        aStructReplWord(20).FindString = "[сальдо]"                                            : aStructReplWord(20).ReplString = strSALDO

        aStructReplWord(21).FindString = "[наименование компании-нерезидента]"                : aStructReplWord(21).ReplString = strNAMEP
        aStructReplWord(22).FindString = "[код страны компании-нерезидента]"                  : aStructReplWord(22).ReplString = strKODS

        ' The signer name, position, letter date and phone come from the form's text boxes as
        ' typed, trimmed only.
        aStructReplWord(23).FindString = "[ответственное лицо, сформировавшее письмо]"        : aStructReplWord(23).ReplString = TxtFIO.Text.Trim
        aStructReplWord(24).FindString = "[должность ответственного лица, сформировавшего письмо]"        : aStructReplWord(24).ReplString = TxtDOLGNOST.Text.Trim
        aStructReplWord(25).FindString = "[дата формирования письма]"                         : aStructReplWord(25).ReplString = TxtDATE_MAKE.Text.Trim
        ' The current-date placeholder uses gBaseDate in dd.MM.yyyy format rather than the system
        ' clock.
        aStructReplWord(26).FindString = "[текущая дата]"                                     : aStructReplWord(26).ReplString = Format(gBaseDate, "dd.MM.yyyy")
        aStructReplWord(27).FindString = "[контактный телефон]"                               : aStructReplWord(27).ReplString = txtTELEFON.Text.Trim


    End Sub

#End Region

End Class

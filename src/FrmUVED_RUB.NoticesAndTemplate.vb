' Generates notices from a template file, one per chosen grid row. For each row the template is
' copied into the temporary directory and its bracketed placeholders are filled from the row and
' from form fields. The result can then be printed, saved as DOC or PDF to the letters directory,
' and logged. MakeUVED_RUB loops over the chosen rows and calls MakeUVED_RUB_SELECTED for each
' one. That method calls Set_Find_Replace_StuctArray to rebuild the shared aStructReplWord array,
' which ReplaceInWordDocStruct then reads. Preview runs the same copy-and-fill steps for the
' current row only, and other members open or restore the template or select rows.
Imports System.IO

Partial Public Class FrmUVED_RUB
    Inherits System.Windows.Forms.Form

#Region "Формирование уведомлений"

    ''' <summary>
    ''' Batch driver: works through the chosen rows in list order, counting successes and failures,
    ''' then shows one summary. When a row fails, the user is asked whether to go on; any answer
    ''' other than OK stops the loop, and the remaining rows are neither attempted nor counted.
    ''' </summary>
    Private Sub MakeUVED_RUB()

        Dim ind As Integer
        Dim indMakedUved As Integer
        Dim indErrMakedUved As Integer

        Dim aList As List(Of DataGridViewRow)
        Dim intRowIndex As Integer

        Dim intCurrRowIndex As Integer = 0

        Dim strResult As String

        ' btnSelect_Click resets GridDocCount to zero before refilling, so nothing runs until a
        ' fill has loaded rows.
        If GridDocCount <= 0 Then
            Exit Sub
        End If

        ' MakeUVED_RUB_SELECTED calls Substring(Length - 1) on gPathTemp, which throws on an empty
        ' string, so a blank path must be stopped here.
        If Common.gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If

        LbNAMER.Visible = False
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ' The bar goes up by one per row. With 3 chosen rows the counter label reads "1 / 3", "2 /
        ' 3", "3 / 3".
        ProgressBar1.Maximum = GridDoc.ChosenRows.Count
        intCurrRowIndex = GridDoc.CurrentRowIndex

        indMakedUved = 0
        indErrMakedUved = 0

        ' The chosen rows are read before the ChooseRow call on the next line changes choice
        ' state.
        aList = GridDoc.ChosenRows()
        GridDoc.ChooseRow(GridDoc.CurrentRowIndex, False)

        For ind = 0 To aList.Count - 1 Step 1

            intRowIndex = aList(ind).Index

            ProgressBar1.Value = ProgressBar1.Value + 1
            LbCount.Text = ProgressBar1.Value.ToString + " / " + ProgressBar1.Maximum.ToString
            ' Lets the progress bar and counter repaint between rows; the form also handles
            ' pending user input at this point.
            Application.DoEvents()

            If MakeUVED_RUB_SELECTED(intRowIndex) = True Then
                indMakedUved = indMakedUved + 1
            Else
                indErrMakedUved = indErrMakedUved + 1
                ' The failure count only covers rows actually attempted before the user cancelled.
                If MsgBox("Продолжить формирование уведомлений ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Text) <> MsgBoxResult.Ok Then
                    Exit For
                End If
            End If
        Next ind
        ProgressBar1.Value = 0
        ProgressBar1.Visible = False

        ' All choices are cleared whatever the outcome, including rows that failed.
        GridDoc.ChooseAllRows(False)
        GridDoc.SetCurrentRow(intCurrRowIndex)

        LbNAMER.Visible = True

        ' If nothing succeeded, the "not performed" text is shown even when failures happened.
        ' Example: 5 rows with 4 successes and 1 failure report 4 successes plus an error line
        ' with 1; the error line only appears when the failure count is above zero.
        If indMakedUved = 0 Then
            strResult = "Формирование Уведомлений о поступлении валюты РФ не выполнено."
        Else
            strResult = "Формирование Уведомлений о поступлении валюты РФ выполнено." + vbNewLine + vbNewLine
            strResult = strResult + "Успешно сформировано уведомлений: " + indMakedUved.ToString
            If indErrMakedUved > 0 Then
                strResult = strResult + vbNewLine + "Не сформировано уведомлений из-за ошибок: " + indErrMakedUved.ToString
            End If
        End If

        Beep()
        MsgBox(strResult, MsgBoxStyle.Information, Text)

    End Sub

    ''' <summary>
    ''' Returns True only after every enabled step succeeds: fill, then print, file output and log.
    ''' Each failure returns False at once, usually after a message, and the filled copy is left in
    ''' the temporary directory because the cleanup at the end is never reached.
    ''' </summary>
    Private Function MakeUVED_RUB_SELECTED(ByVal intRowIndex As Integer) As Boolean

        MakeUVED_RUB_SELECTED = False

        Dim strFileNameSource As String
        Dim strFileNameSourceCustom As String
        Dim strFileNameDestination As String
        Dim strFileNameDestinationCustom As String
        strFileNameSource = ""
        strFileNameSourceCustom = ""
        strFileNameDestination = ""
        strFileNameDestinationCustom = ""

        ' The template folder text must not be empty here, because Substring(Length - 1) on an
        ' empty string throws. A trailing backslash is removed, so "C:\T\" and "C:\T" both produce
        ' "C:\T\TEMPLATE_UVED_RUB_181I.DOC".
        gPathTemplate = TxtTemplatePath.Text
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If
        strFileNameSource = gPathTemplate + "\" + "TEMPLATE_UVED_RUB_181I.DOC"

        Try
            ' A missing template fails only this row; the batch then asks whether to continue.
            If Not File.Exists(strFileNameSource) Then
                MakeUVED_RUB_SELECTED = False
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" + vbNewLine + strFileNameSource, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Function
            End If
        Catch excf As Exception
            MakeUVED_RUB_SELECTED = False
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" + vbNewLine + strFileNameSource + vbNewLine + excf.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try

        ' gPathTemp has already been checked as non-blank by MakeUVED_RUB; its trailing backslash
        ' is stripped in the shared field itself.
        If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then
            gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
        End If
        ' MakeFileNameUVED builds the file name from the row. The same name is reused later for
        ' the letters-directory copy and the log.
        strFileNameSourceCustom = MakeFileNameUVED(intRowIndex)
        strFileNameDestination = gPathTemp + "\" + strFileNameSourceCustom
        ' The check uses the trimmed length, but the cut keeps the first 250 characters of the
        ' untrimmed string; a 260-character path loses its last 10 characters.
        If strFileNameDestination.Trim.Length > 250 Then
            strFileNameDestination = strFileNameDestination.Substring(0, 250)
        End If

        'копируем шаблон из темпл. в темп. каталог
        Try : Kill(strFileNameDestination) : Catch ex As Exception : End Try

        ' Any old copy was just deleted with errors ignored. If that file is locked it still
        ' exists, so the catch reports that the notice may be open for viewing and omits the
        ' exception text.
        Try
            FileCopy(strFileNameSource, strFileNameDestination)
        Catch excf As Exception
            MakeUVED_RUB_SELECTED = False
            Beep()
            If File.Exists(strFileNameDestination) Then
                MsgBox("Внимание!" + vbNewLine + "Возможно открыто уведомление на просмотр." + vbNewLine + vbNewLine + _
                       "Ошибка при копировании файла шаблона " + vbNewLine + strFileNameSource + vbNewLine + _
                       "в каталог для временных файлов в файл " + vbNewLine + strFileNameDestination, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " + vbNewLine + strFileNameSource + vbNewLine + _
                       "в каталог для временных файлов в файл " + vbNewLine + strFileNameDestination + vbNewLine + excf.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
            Exit Function
        End Try

        ' Must run before ReplaceInWordDocStruct, which reads the shared aStructReplWord array
        ' built here for this row.
        Set_Find_Replace_StuctArray(intRowIndex)

        ' A non-zero return means failure. No message is shown here, and the row fails before
        ' printing or saving.
        If ReplaceInWordDocStruct(strFileNameDestination, aStructReplWord, True) <> 0 Then
            MakeUVED_RUB_SELECTED = False
            Exit Function
        Else
            ' Printing comes before file output, so a print failure skips saving and logging for
            ' this row.
            If chkboxToPrint.Checked = True Then
                If PrintWordDoc(strFileNameDestination, True) <> 0 Then
                    MakeUVED_RUB_SELECTED = False
                    Exit Function
                End If
            End If
            If chkboxToFile.Checked = True Then
                'копируем в каталог для писем и уведомлений
                gPathLetters = TxtFilePath.Text
                ' The letters folder comes from TxtFilePath and must not be empty, for the same
                ' Substring reason as the template path.
                If gPathLetters.Substring(gPathLetters.Length - 1, 1) = "\" Then
                    gPathLetters = gPathLetters.Substring(0, gPathLetters.Length - 1)
                End If
                ' Uses the untruncated file name, so it can differ from the temporary copy when
                ' that path was cut to 250 characters.
                strFileNameDestinationCustom = gPathLetters + "\" + strFileNameSourceCustom
                ' When the letters folder is the temporary folder, the filled copy already sits at
                ' the target path, so no copy is made; the cleanup at the end also keeps it in DOC
                ' mode.
                If strFileNameDestination.Trim = strFileNameDestinationCustom.Trim Then
                Else
                    ' The existing target is deleted first (errors ignored) so that FileCopy can
                    ' write the new document.
                    If rbtnDOC.Checked = True Then
                        Try
                            Try : Kill(strFileNameDestinationCustom) : Catch excf As Exception : End Try
                            FileCopy(strFileNameDestination, strFileNameDestinationCustom)
                        Catch excf As Exception
                            MakeUVED_RUB_SELECTED = False
                            Beep()
                            MsgBox("Ошибка при копировании из каталога временных файлов файла " + vbNewLine + strFileNameDestination + vbNewLine + _
                                   "в каталог для писем и уведомлений в файл " + vbNewLine + strFileNameDestinationCustom + vbNewLine + excf.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If
                End If
                ' A failed PDF export shows a message and fails the row before logging.
                If rbtnPDF.Checked = True Then
                    ' String.Replace is case-sensitive and replaces every occurrence. "A.DOC"
                    ' becomes "A.PDF", while a lower-case ".doc" would stay unchanged.
                    Dim strFileNamePDF As String
                    strFileNamePDF = strFileNameDestinationCustom.Trim
                    strFileNamePDF = strFileNamePDF.Replace(".DOC", ".PDF")
                    ' The export reads the filled temporary copy. Unlike the DOC branch, this path
                    ' does not compare the temporary and letters folders.
                    If ExportWordDocToPDF(strFileNameDestination, True, strFileNamePDF) <> 0 Then
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " + vbNewLine + strFileNameDestination + vbNewLine + _
                               "в каталог для писем и уведомлений в файл " + vbNewLine + strFileNamePDF, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        MakeUVED_RUB_SELECTED = False
                        Exit Function
                    End If
                End If
            End If
            ' If file output is off, strFileNameDestinationCustom is still the empty string set at
            ' the start, so WriteToLog receives an empty name.
            If chkboxToLog.Checked = True Then
                Dim strFILENAME As String
                strFILENAME = strFileNameDestinationCustom.Trim
                If rbtnPDF.Checked = True Then
                    strFILENAME = strFILENAME.Replace(".DOC", ".PDF")
                End If
                If WriteToLog(intRowIndex, strFILENAME.Trim) <> 0 Then
                    MakeUVED_RUB_SELECTED = False
                    Exit Function
                Else
                    ' Only a successful log write stamps DATE_MAKE in the grid row with the
                    ' current time.
                    GridDoc.Rows(intRowIndex).Cells("DATE_MAKE").Value = DateTime.Now
                End If
            End If
        End If

        'удаляем из темп каталога
        If rbtnDOC.Checked = False OrElse strFileNameDestination.Trim <> strFileNameDestinationCustom.Trim Then
            ' The temporary copy is removed unless DOC mode is on and it is itself the delivered
            ' file. When file output is off the custom name is empty, the paths differ, and the
            ' copy is always deleted.
            Try : Kill(strFileNameDestination) : Catch ex As Exception : End Try
        End If

        ' Only reached when no enabled step failed.
        MakeUVED_RUB_SELECTED = True

    End Function

#End Region

    ''' <summary>
    ''' Turns off the four group boxes as a unit; SetFormEnabled turns the same four back on.
    ''' </summary>
    Private Sub SetFormDisabled()
        GbTuner.Enabled = False
        GbUslOtbora.Enabled = False
        GbContent.Enabled = False
        GBTypeDoing.Enabled = False
    End Sub

    ''' <summary>
    ''' Mirror of SetFormDisabled, re-enabling the same four group boxes.
    ''' </summary>
    Private Sub SetFormEnabled()
        GbTuner.Enabled = True
        GbUslOtbora.Enabled = True
        GbContent.Enabled = True
        GBTypeDoing.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills the template for the current row only and opens the result for viewing. Nothing is
    ''' printed, saved to the letters folder or logged, and the filled file stays in place for the
    ''' viewer.
    ''' </summary>
    Private Sub Preview()

        If GridDoc.CurrentRowIndex < 0 Then Exit Sub

        Dim strFileNameSource As String, strFileNameDestination As String
        strFileNameSource = "" : strFileNameDestination = ""

        ' This check has to come before the Substring trim below, which throws on an empty string.
        If TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами уведомлений.", MsgBoxStyle.Exclamation, Text)
            BtnFolderTemplateBrowser.Focus()
            Exit Sub
        End If

        gPathTemplate = TxtTemplatePath.Text
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If
        strFileNameSource = gPathTemplate + "\" + "TEMPLATE_UVED_RUB_181I.DOC"

        Try
            If Not File.Exists(strFileNameSource) Then
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" + vbNewLine + strFileNameSource, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch excf As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" + vbNewLine + strFileNameSource + vbNewLine + excf.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        ' Same blank-path guard that MakeUVED_RUB applies before batch generation.
        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If
        If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then
            gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
        End If

        ' Any failure to create the subfolder is ignored; the existence check below then decides
        ' which folder to use.
        Try
            If Not Directory.Exists(gPathTemp + "\" + "_Preview") Then
                Directory.CreateDirectory(gPathTemp + "\" + "_Preview")
            End If
        Catch ex As Exception
        End Try

        ' strDirPreview is not declared here, so when the folder cannot be found its earlier
        ' value, if any, is kept.
        If Directory.Exists(gPathTemp + "\" + "_Preview") Then
            strDirPreview = gPathTemp + "\" + "_Preview"
        End If

        Dim strPathDOC As String
        ' Falls back to the temporary folder itself when no preview folder has been recorded.
        strPathDOC = IIf(strDirPreview.Trim.Length > 0, strDirPreview, gPathTemp)

        ' Unlike batch generation, this path is not cut to 250 characters.
        strFileNameDestination = MakeFileNameUVED(GridDoc.CurrentRowIndex)
        strFileNameDestination = strPathDOC + "\" + strFileNameDestination
        'копируем шаблон в темп каталог
        Try : Kill(strFileNameDestination) : Catch ex As Exception : End Try
        Try
            FileCopy(strFileNameSource, strFileNameDestination)
        Catch excf As Exception
            Beep()
            If File.Exists(strFileNameDestination) Then
                MsgBox("Внимание! Возможно уведомление уже открыто на просмотр." + vbNewLine + vbNewLine + _
                       "Ошибка при копировании файла шаблона " + vbNewLine + strFileNameSource + vbNewLine + _
                       "в каталог для временных файлов в файл " + vbNewLine + strFileNameDestination, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " + vbNewLine + strFileNameSource + vbNewLine + _
                       "в каталог для временных файлов в файл " + vbNewLine + strFileNameDestination + vbNewLine + excf.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
            Exit Sub
        End Try

        ' Builds the replacement array for the current row; it must come before
        ' ReplaceInWordDocStruct reads the shared array.
        Set_Find_Replace_StuctArray(GridDoc.CurrentRowIndex)

        ' The viewer opens only after a successful fill.
        If ReplaceInWordDocStruct(strFileNameDestination, aStructReplWord, True) = 0 Then
            ShowByViewerFromReestr(strFileNameDestination, Me.Handle, False)
        End If

    End Sub

    ''' <summary>
    ''' Reads the row's cells as displayed text (FormattedValue, trimmed) and rebuilds
    ''' aStructReplWord as ordered pairs of placeholder and replacement text. The pairs draw on the
    ''' grid row, on bank-wide global fields and on form text boxes.
    ''' </summary>
    Private Sub Set_Find_Replace_StuctArray(ByVal intRowIndex As Integer)

        Dim strTELEX As String, strNPP As String, strSUMP As String, strPROP_SUM As String, strN_SCHT As String, strKODOP As String
        Dim strNAMER As String, strNAMER_S As String
        Dim strINN As String, strKPP As String, strPOST_ADRESS As String, strSERVICE_OFFICE As String
        Dim strD_refer As String, strN_refer As String
        Dim strNAMEP As String, strKODS As String
        Dim strADD_WORK_DAYS As String, strN_PLAT As String

        Dim strD_Platej As String
        Dim mon As Integer, year As Integer
        Dim strMon As String, strYear As String

        strTELEX = "" : strNPP = "" : strSUMP = "" : strPROP_SUM = "" : strKODOP = "" : strN_SCHT = ""
        strINN = "" : strKPP = "" : strPOST_ADRESS = "" : strSERVICE_OFFICE = ""
        strNAMER = "" : strNAMER_S = "" : strNAMEP = "" : strKODS = ""
        strD_refer = ""
        strN_refer = ""
        strADD_WORK_DAYS = ""
        strN_PLAT = ""
        strD_Platej = ""

        Dim ind As Integer

        ' ReDim without Preserve discards the pairs from the previous row before anything is read.
        ReDim aStructReplWord(0)

        strTELEX = GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
        strNPP = GridDoc.Rows(intRowIndex).Cells("NPP").FormattedValue.ToString.Trim
        strNAMER = GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim
        strNAMER_S = GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim
        strSUMP = GridDoc.Rows(intRowIndex).Cells("SUMP").FormattedValue.ToString.Trim
        strN_SCHT = GridDoc.Rows(intRowIndex).Cells("N_SCHET").FormattedValue.ToString.Trim
        strKODOP = GridDoc.Rows(intRowIndex).Cells("KODOP").FormattedValue.ToString.Trim

        ' Convert.ToDecimal parses the displayed sum using the current culture, so the formatted
        ' text must be a number there. A parse exception is not caught anywhere in this file, and
        ' NumberToText turns the value into words.
        strPROP_SUM = NumberToText(Convert.ToDecimal(GridDoc.Rows(intRowIndex).Cells("SUMP").FormattedValue.ToString.Trim))

        strINN = GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
        strKPP = GridDoc.Rows(intRowIndex).Cells("KPP").FormattedValue.ToString.Trim
        strPOST_ADRESS = GridDoc.Rows(intRowIndex).Cells("POST_ADRESS").FormattedValue.ToString.Trim
        strSERVICE_OFFICE = GridDoc.Rows(intRowIndex).Cells("SERVICE_OFFICE").FormattedValue.ToString.Trim

        strNAMEP = GridDoc.Rows(intRowIndex).Cells("NAMEP").FormattedValue.ToString.Trim
        strKODS = GridDoc.Rows(intRowIndex).Cells("KODS").FormattedValue.ToString.Trim

        strD_refer = GridDoc.Rows(intRowIndex).Cells("D_REFER").FormattedValue.ToString.Trim
        strN_refer = GridDoc.Rows(intRowIndex).Cells("N_REFER").FormattedValue.ToString.Trim

        strADD_WORK_DAYS = GridDoc.Rows(intRowIndex).Cells("ADD_WORK_DAYS").FormattedValue.ToString.Trim

        strN_PLAT = GridDoc.Rows(intRowIndex).Cells("N_PLAT").FormattedValue.ToString.Trim

        'вычисляем 15-е число следующего м-ца
        mon = Convert.ToInt32(strD_refer.Substring(3, 2))
        ' D_REFER is read as dd.MM.yyyy: the month comes from characters 3–4 and the year from
        ' 6–9. Month 12 of year Y gives 15.01.(Y+1), and month 3 gives 15.04.Y.
        If mon = 12 Then
            year = Convert.ToInt32(strD_refer.Substring(6, 4)) + 1
            strYear = year.ToString
            strMon = "01"
        Else
            strYear = strD_refer.Substring(6, 4)
            mon = mon + 1
            ' Pads to two digits: month 8 becomes 9 and is written as "09", while month 9 becomes
            ' 10 and stays "10".
            strMon = IIf(mon.ToString.Trim.Length = 1, "0", "") & mon.ToString.Trim
        End If

        ' The day is always fixed at 15, whatever day the payment date has.
        strD_Platej = "15." + strMon + "." + strYear

        ' Resizes the array to fresh, empty elements before the pairs are filled in by index.
        ReDim aStructReplWord(0)

        ReDim aStructReplWord(29)

        ' ind moves forward after each pair, so each placeholder takes the next slot in the listed
        ' order.
        ind = 0

        ' Each FindString is the exact bracketed text that ReplaceInWordDocStruct searches for in
        ' the template. Changing it here requires the same change in the template file.
        aStructReplWord(ind).FindString = "[полное наименование банка]"
        ' Bank details come from global fields rather than the grid, so they are the same for
        ' every row.
        aStructReplWord(ind).ReplString = gBankName.Trim
        ind = ind + 1

        aStructReplWord(ind).FindString = "[краткое наименование банка]"
        aStructReplWord(ind).ReplString = gBankName_S.Trim
        ind = ind + 1

        aStructReplWord(ind).FindString = "[международное наименование банка]"
        aStructReplWord(ind).ReplString = gBankName_F.Trim
        ind = ind + 1

        aStructReplWord(ind).FindString = "[обслуживающий офис банка]"
        aStructReplWord(ind).ReplString = strSERVICE_OFFICE
        ind = ind + 1

        aStructReplWord(ind).FindString = "[юридический адрес банка]"
        aStructReplWord(ind).ReplString = gBankAdres.Trim
        ind = ind + 1

        aStructReplWord(ind).FindString = "[почтовый адрес банка]"
        aStructReplWord(ind).ReplString = gBankPostAdres.Trim
        ind = ind + 1

        aStructReplWord(ind).FindString = "[полное наименование клиента]"
        aStructReplWord(ind).ReplString = strNAMER
        ind = ind + 1

        aStructReplWord(ind).FindString = "[краткое наименование клиента]"
        aStructReplWord(ind).ReplString = strNAMER_S
        ind = ind + 1

        aStructReplWord(ind).FindString = "[базовый идентификатор клиента]"
        aStructReplWord(ind).ReplString = strTELEX
        ind = ind + 1

        aStructReplWord(ind).FindString = "[ИНН клиента]"
        aStructReplWord(ind).ReplString = strINN
        ind = ind + 1

        aStructReplWord(ind).FindString = "[КПП клиента]"
        aStructReplWord(ind).ReplString = strKPP
        ind = ind + 1

        aStructReplWord(ind).FindString = "[почтовый адрес клиента]"
        aStructReplWord(ind).ReplString = strPOST_ADRESS
        ind = ind + 1

        ' The raw D_REFER text is used here, the same string the month and year were cut from
        ' above.
        aStructReplWord(ind).FindString = "[дата платежа]"
        aStructReplWord(ind).ReplString = strD_refer
        ind = ind + 1

        aStructReplWord(ind).FindString = "[номер референса]"
        aStructReplWord(ind).ReplString = strN_refer
        ind = ind + 1

        aStructReplWord(ind).FindString = "[номер платежа]"
        aStructReplWord(ind).ReplString = strNPP
        ind = ind + 1

        aStructReplWord(ind).FindString = "[сумма платежа цифрами]"
        aStructReplWord(ind).ReplString = strSUMP
        ind = ind + 1

        aStructReplWord(ind).FindString = "[сумма платежа прописью]"
        aStructReplWord(ind).ReplString = strPROP_SUM
        ind = ind + 1

        aStructReplWord(ind).FindString = "[номер счёта]"
        aStructReplWord(ind).ReplString = strN_SCHT
        ind = ind + 1

        aStructReplWord(ind).FindString = "[код вида валютной операции]"
        aStructReplWord(ind).ReplString = strKODOP
        ind = ind + 1

        ' Receives the 15th of the following month computed above.
        aStructReplWord(ind).FindString = "[дата = 15 день, следующий за месяцем совершения платежа]"
        aStructReplWord(ind).ReplString = strD_Platej
        ind = ind + 1

        ' Taken ready-made from the ADD_WORK_DAYS grid column; it is not computed here.
        aStructReplWord(ind).FindString = "[дата платежа + 15 рабочих дней]"
        aStructReplWord(ind).ReplString = strADD_WORK_DAYS
        ind = ind + 1

        aStructReplWord(ind).FindString = "[номер платежного поручения]"
        aStructReplWord(ind).ReplString = strN_PLAT
        ind = ind + 1

        aStructReplWord(ind).FindString = "[наименование компании-нерезидента]"
        aStructReplWord(ind).ReplString = strNAMEP
        ind = ind + 1

        aStructReplWord(ind).FindString = "[код страны компании-нерезидента]"
        aStructReplWord(ind).ReplString = strKODS
        ind = ind + 1

        ' The responsible person, position, date and phone come from form text boxes and must be
        ' filled in before generating.
        aStructReplWord(ind).FindString = "[ответственное лицо, сформировавшее уведомление]"
        aStructReplWord(ind).ReplString = TxtFIO.Text.Trim
        ind = ind + 1

        aStructReplWord(ind).FindString = "[должность ответственного лица, сформировавшего уведомление]"
        aStructReplWord(ind).ReplString = TxtDOLGNOST.Text.Trim
        ind = ind + 1

        aStructReplWord(ind).FindString = "[дата формирования уведомления]"
        aStructReplWord(ind).ReplString = TxtDATE_MAKE.Text.Trim
        ind = ind + 1

        aStructReplWord(ind).FindString = "[текущая дата]"
        ' gBaseDate is formatted as dd.MM.yyyy, matching the layout assumed for D_REFER.
        aStructReplWord(ind).ReplString = Format(gBaseDate, "dd.MM.yyyy")
        ind = ind + 1

        ' This is the last pair, so ind is not advanced again.
        aStructReplWord(ind).FindString = "[контактный телефон]"
        aStructReplWord(ind).ReplString = txtTELEFON.Text.Trim

    End Sub

    ''' <summary>
    ''' Opens the template file itself rather than a copy through ShowByViewerFromReestr, so changes
    ''' saved there apply to every later notice and preview.
    ''' </summary>
    Private Sub TunerTemplate()

        Dim strFileNameTemplate As String
        strFileNameTemplate = ""

        gPathTemplate = TxtTemplatePath.Text
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If
        strFileNameTemplate = gPathTemplate + "\" + "TEMPLATE_UVED_RUB_181I.DOC"

        Try
            If Not File.Exists(strFileNameTemplate) Then
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" + vbNewLine + strFileNameTemplate, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch excf As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" + vbNewLine + strFileNameTemplate + vbNewLine + excf.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        ShowByViewerFromReestr(strFileNameTemplate, Me.Handle, False)

    End Sub

    ''' <summary>
    ''' Overwrites the template with the .BAC backup kept under gAppBCCASPath, asking for
    ''' confirmation only when a template already exists.
    ''' </summary>
    Private Sub RestoreTemplate()

        Dim strFileNameTemplate As String, strFileNameBackUp As String
        Dim aMsgBtn As MsgBoxResult

        strFileNameTemplate = "" : strFileNameBackUp = ""

        ' The backup is looked up in gAppBCCASPath, not in the template folder chosen on the form.
        strFileNameBackUp = gAppBCCASPath + "\" + "TEMPLATE_UVED_RUB_181I.BAC"

        Try
            If Not File.Exists(strFileNameBackUp) Then
                Beep()
                MsgBox("Не найден файл с резерной копией шаблона уведомления:" + vbNewLine + strFileNameBackUp, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch excf As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с резерной копией шаблона уведомления:" + vbNewLine + strFileNameBackUp + vbNewLine + excf.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        ' Unlike the other methods, this one trims the text first; it still has to be non-empty
        ' for the Substring call.
        gPathTemplate = TxtTemplatePath.Text.Trim
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If
        strFileNameTemplate = gPathTemplate + "\" + "TEMPLATE_UVED_RUB_181I.DOC"

        ' If the existence check throws, the error is ignored and the replacement goes ahead
        ' without asking.
        Try
            If File.Exists(strFileNameTemplate) Then
                Beep()
                aMsgBtn = MsgBox("Существующий шаблон уведомления:" + vbNewLine + strFileNameTemplate + vbNewLine + _
                                 "будет заменён резерной копией шаблона уведомления:" + vbNewLine + strFileNameBackUp + vbNewLine + _
                                 vbNewLine + "Выполнить замену ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Запрос на подтверждение выполнения операции")
                If aMsgBtn <> MsgBoxResult.Ok Then Exit Sub
            End If
        Catch ex As Exception
        End Try

        'удаляем шаблон
        Try : Kill(strFileNameTemplate) : Catch ex As Exception : End Try

        'востанавливаем шаблон
        Try
            ' The old template was just deleted with errors ignored. If it is open elsewhere the
            ' delete fails quietly, and this copy then fails and shows the error.
            FileCopy(strFileNameBackUp, strFileNameTemplate)
        Catch excf As Exception
            Beep()
            MsgBox("Ошибка при копировании файла шаблона " + vbNewLine + strFileNameBackUp + vbNewLine + _
                   "в файл " + vbNewLine + strFileNameTemplate + vbNewLine + excf.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        MsgBox("Шаблон уведомления восстановлен из резервной копии.", MsgBoxStyle.Information, Text)

    End Sub

    ''' <summary>
    ''' Starts the folder dialog at the current letters path when that folder exists; Dir with the
    ''' Directory attribute returns a non-empty name only if it is found. Any error in this check is
    ''' ignored.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFolderBrowser.Click
        Dim strFolderPath As String
        strFolderPath = TxtFilePath.Text.Trim
        If strFolderPath.Length > 0 Then
            If strFolderPath.Substring(strFolderPath.Length - 1, 1) = "\" Then
                strFolderPath = strFolderPath.Substring(0, strFolderPath.Length - 1)
            End If
            Try
                If Dir(strFolderPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strFolderPath
                End If
            Catch ex As Exception
            End Try
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TxtFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Loads rows that match the selection conditions. Only this button's own click calls
    ''' FillGrid(False); any other sender gets FillGrid(True).
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelect.Click

        ' The group boxes and both action buttons stay disabled while the grid is refilled.
        GbTuner.Enabled = False : GbUslOtbora.Enabled = False
        btnPreview.Enabled = False : btnMake.Enabled = False

        ' Cleared before filling, so MakeUVED_RUB exits early unless the fill sets the count
        ' again.
        GridDocCount = 0
        LbCount.Text = "" : LbNAMER.Text = ""

        If CheckUslOtbora() = True Then
            If sender Is btnSelect Then
                FillGrid(False)
            Else
                FillGrid(True)
            End If
        End If

        ' Only the two group boxes are re-enabled here; the preview and make buttons are left as
        ' they are after FillGrid.
        GbTuner.Enabled = True : GbUslOtbora.Enabled = True

    End Sub

End Class

' Handles this form's buttons, its template and output folder paths, and the building of output
' file names for each row. Paths typed into the two path boxes are checked against the disk, saved
' through VK.SetPath and copied into gPathTemplate and gPathLetters. The template buttons are
' enabled only once the folder holds TEMPLATE_UVED_RUB_181I.DOC, copying it in when absent.
' ReadTunerFileName fills structFileNameUVED_RUB from the ini file or a default layout, and
' MakeFileNameUVED walks that structure to name one GridDoc row. Modal dialogs are opened, after
' which the form rereads settings or reruns the selection.
Partial Public Class FrmUVED_RUB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets every filter to its starting value and reloads the grid. The resident combo is reset
    ''' only when it has items, because setting SelectedIndex to 0 on an empty list throws;
    ''' CmbStatusUved is reset without that check, so it must hold at least one item here.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        txtD_REFER_BEG.Text = ""
        txtD_REFER_END.Text = ""
        CmbStatusUved.SelectedIndex = 0
        chkbBezPS.Checked = False
        chkbBezKODOP.Checked = False
        chkMore6M.Checked = False
        ' The selection handler is called directly so the grid is reloaded with the filter values
        ' just cleared.
        btnSelect_Click(btnSelect, EventArgs.Empty)
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Preview()
    End Sub

    Private Sub btnTunerTemplate_Click(sender As Object, e As EventArgs) Handles btnTunerTemplate.Click
        TunerTemplate()
    End Sub

    Private Sub BtnFolderTemplateBrowser_Click(sender As Object, e As EventArgs) Handles BtnFolderTemplateBrowser.Click
        Dim gPathTemplate As String
        gPathTemplate = TxtTemplatePath.Text.Trim
        If gPathTemplate.Length > 0 Then
            ' A trailing backslash is removed before the existence check, so "C:\Templates\" is
            ' tested as "C:\Templates".
            If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
            Try
                ' Dir returns a non-empty name when something matches the path, and the non-zero
                ' length counts as True. Any error is swallowed, so a bad path only means the
                ' dialog opens at its previous folder.
                If Dir(gPathTemplate, FileAttribute.Directory).Trim.Length Then
                    FolderBrowserDialog1.SelectedPath = gPathTemplate
                End If

            Catch ex As Exception

            End Try
        End If

        ' On OK the chosen folder goes into the text box, which raises TextChanged. The clicked
        ' button holds focus rather than the box, so the focus guard there does not stop the ini
        ' write and template check.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtTemplatePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub btnRestoreTemplate_Click(sender As Object, e As EventArgs) Handles btnRestoreTemplate.Click
        RestoreTemplate()
    End Sub

    Private Sub btnTunerFileName_Click(sender As Object, e As EventArgs) Handles btnTunerFileName.Click
        ' The flag is read through the name FrmTunerUVED_RUB, not through objfrmTunerUVED_RUB. It
        ' is cleared before the dialog opens, so a True left from an earlier visit cannot cause a
        ' reread.
        Dim objfrmTunerUVED_RUB As New FrmTunerUVED_RUB
        FrmTunerUVED_RUB.saveFlag_Update_OK = False
        objfrmTunerUVED_RUB.ShowDialog()
        If FrmTunerUVED_RUB.saveFlag_Update_OK = True Then
            Call ReadTunerFileName()
        End If
    End Sub

    Private Sub TxtTemplatePath_TextChanged(sender As Object, e As EventArgs) Handles TxtTemplatePath.TextChanged
        ' Сразу блокируем, так как не знаем правильный путь, пока не проверим наличие файла
        btnTunerTemplate.Enabled = False
        btnRestoreTemplate.Enabled = False
        gPathTemplate = ""
        ' While the box has focus the text may be a partial path, so the check waits for Validated.
        If sender IsNot Nothing AndAlso TxtTemplatePath.Focused Then Exit Sub
        ' Empty text, or text that is not an existing folder, leaves the buttons disabled and
        ' gPathTemplate empty.
        If TxtTemplatePath.Text.Trim.Length > 0 Then
            ' This runs when the text is set in code or the box is validated, and an existing
            ' folder is written to the ini file.
            If IO.Directory.Exists(TxtTemplatePath.Text.Trim) = True Then
                ' производим запись в ini-файл
                Dim message_Error As String = "Ошибка записи информации в файл " & vbCrLf & gBCCASSETFileName
                ' If the ini write throws, the error is shown and the handler exits before
                ' gPathTemplate is set, so the path stays empty.
                Try
                    VK.SetPath(False, "PathTemplate", TxtTemplatePath.Text.Trim)
                Catch ex0 As Exception
                    Beep()
                    MsgBox(message_Error & vbCrLf & ex0.ToString, vbExclamation, "Сообщение об ошибке")  ' сообщаем об ошибке
                    Exit Sub
                End Try
                ' запишем переменную
                gPathTemplate = TxtTemplatePath.Text.Trim
                ' Removing the trailing backslash keeps the joins below from doubling it: "D:\T\"
                ' becomes "D:\T", and the file is then looked for at
                ' "D:\T\TEMPLATE_UVED_RUB_181I.DOC".
                If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
                ' тест на существование в выявленном каталоге файла TEMPLATE_UVED_RUB_181I.DOC
                If IO.File.Exists(gPathTemplate & "\" & "TEMPLATE_UVED_RUB_181I.DOC") = False Then
                    ' копируем файл-шаблон в каталог с шаблонами
                    Try
                        ' The template is copied from the application folder only when missing, so
                        ' a template already in the folder is kept. If the copy fails,
                        ' gPathTemplate is already set but the buttons stay disabled.
                        FileCopy(gAppBCCASPath & "\TEMPLATE_UVED_RUB_181I.DOC", gPathTemplate & "\TEMPLATE_UVED_RUB_181I.DOC")
                    Catch ex As Exception
                        Beep()
                        MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & gAppBCCASPath & "\TEMPLATE_UVED_RUB_181I.DOC" & vbCrLf & "в каталог с шаблонами в файл " & vbCrLf & gPathTemplate & "\TEMPLATE_UVED_RUB_181I.DOC" & vbCrLf & ex.ToString, vbExclamation, "Сообщение об ошибке")  ' сообщаем об ошибке
                        Exit Sub
                    End Try
                End If
                ' The buttons are enabled only after the folder exists, the ini write has
                ' succeeded and the template is present.
                btnTunerTemplate.Enabled = True
                btnRestoreTemplate.Enabled = True
            End If
        End If
    End Sub

    Private Sub TxtTemplatePath_Validated(sender As Object, e As EventArgs) Handles TxtTemplatePath.Validated
        ' Passing Nothing as the sender skips the focus guard, so the full check runs once the
        ' user leaves the box.
        TxtTemplatePath_TextChanged(Nothing, EventArgs.Empty)
    End Sub

    Private Sub TxtFilePath_TextChanged(sender As Object, e As EventArgs) Handles TxtFilePath.TextChanged
        ' No focus guard here: each change in the text is checked. Whenever the current text names
        ' an existing folder it is written to the ini file. gPathLetters stays empty unless the
        ' folder exists and the write succeeds.
        gPathLetters = ""
        If TxtFilePath.Text.Trim.Length > 0 Then
            If IO.Directory.Exists(TxtFilePath.Text.Trim) = True Then
                ' производим запись в ini-файл
                Dim message_Error As String = "Ошибка записи информации в файл " & vbCrLf & gBCCASSETFileName
                Try
                    VK.SetPath(False, "PathLetters", TxtFilePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(message_Error & vbCrLf & ex.ToString, vbExclamation, "Сообщение об ошибке")  ' сообщаем об ошибке
                    Exit Sub
                End Try
                gPathLetters = TxtFilePath.Text.Trim
            End If
        End If
    End Sub

    Private Sub btnShowJournal_Click(sender As Object, e As EventArgs) Handles btnShowJournal.Click
        Dim objfrmUVED_RUB_LOG As New FrmUVED_RUB_LOG
        objfrmUVED_RUB_LOG.ShowDialog()
        ' After the journal dialog closes, the selection is rerun so the grid is reloaded.
        Call btnSelect_Click(sender, EventArgs.Empty)
    End Sub

    Private Sub FrmUVED_RUB_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The preview folder, when one was set and still exists, is deleted with all its contents.
        ' Errors are ignored and e.Cancel is never set, so a failed delete does not stop the form
        ' from closing.
        If strDirPreview.Trim.Length > 0 Then
            Try
                If System.IO.Directory.Exists(strDirPreview.Trim) Then
                    System.IO.Directory.Delete(strDirPreview.Trim, True)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Function ReadTunerFileName() As Boolean
        ' Returns False only when reading the ini file throws, for example when a numeric key
        ' holds non-numeric text.
        ReadTunerFileName = True
        Dim i As Integer = 0
        Dim stTextName As String = ""

        ' Both arrays start with one slot. The loop below keeps ITEM_NAME one slot longer than the
        ' names read, and MakeFileNameUVED stops one short of UBound because of that spare slot.
        ReDim structFileNameUVED_RUB.ITEM_NAME(0)
        ReDim structFileNameUVED_RUB.ITEM_CHEKED(0)

        structFileNameUVED_RUB.FreeText1 = ""
        structFileNameUVED_RUB.FreeText2 = ""
        structFileNameUVED_RUB.FreeText3 = ""
        structFileNameUVED_RUB.FreeText4 = ""
        structFileNameUVED_RUB.FreeText5 = ""
        structFileNameUVED_RUB.FreeText6 = ""
        structFileNameUVED_RUB.FreeText7 = ""
        structFileNameUVED_RUB.PADL_NPP_CHEKED = True
        structFileNameUVED_RUB.NPP_COUNT_SYMBOLS = 5
        structFileNameUVED_RUB.FORMAT_D_REFER = 0
        structFileNameUVED_RUB.FORMAT_CURRENT_DATE = 0
        structFileNameUVED_RUB.BASE_NUMBER = ""
        structFileNameUVED_RUB.INN = ""
        structFileNameUVED_RUB.NAMER = ""
        structFileNameUVED_RUB.E_MAIL = ""

        Try

            i = 0

            ' Reads the pairs UVED_RUB_ITEM_NAME0/UVED_RUB_ITEM_CHEKED0, then 1, and so on,
            ' stopping at the first empty value or after index 100. With three names read,
            ' ITEM_NAME ends with UBound 3: slots 0 to 2 are filled and slot 3 is spare.
            Do
                stTextName = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_ITEM_NAME" & i.ToString.Trim, gBCCASSETFileName)
                If stTextName.Trim.Length <= 0 Then
                    Exit Do
                Else
                    ReDim Preserve structFileNameUVED_RUB.ITEM_NAME(i + 1)
                    structFileNameUVED_RUB.ITEM_NAME(i) = stTextName.Trim
                End If

                stTextName = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_ITEM_CHEKED" & i.ToString.Trim, gBCCASSETFileName)
                If stTextName.Trim.Length <= 0 Then
                    ' When a name is read but its flag is empty, ITEM_CHEKED ends one slot shorter
                    ' than ITEM_NAME. Its last used index still exists and holds False, so that
                    ' item is treated as unchecked.
                    Exit Do
                Else
                    ReDim Preserve structFileNameUVED_RUB.ITEM_CHEKED(i + 1)
                    ' Only "1" marks an item checked; any other value leaves it unchecked.
                    structFileNameUVED_RUB.ITEM_CHEKED(i) = IIf(stTextName.Trim = "1", True, False)
                End If

                i += 1
            Loop While i <= 100

            structFileNameUVED_RUB.FreeText1 = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_FREETEXT1", gBCCASSETFileName)
            structFileNameUVED_RUB.FreeText2 = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_FREETEXT2", gBCCASSETFileName)
            structFileNameUVED_RUB.FreeText3 = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_FREETEXT3", gBCCASSETFileName)
            structFileNameUVED_RUB.FreeText4 = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_FREETEXT4", gBCCASSETFileName)
            structFileNameUVED_RUB.FreeText5 = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_FREETEXT5", gBCCASSETFileName)
            structFileNameUVED_RUB.FreeText6 = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_FREETEXT6", gBCCASSETFileName)
            structFileNameUVED_RUB.FreeText7 = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_FREETEXT7", gBCCASSETFileName)

            stTextName = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_PADL_NPP_CHEKED", gBCCASSETFileName)
            ' Any value other than "1", including an empty one, sets False, so the True default
            ' above does not survive this read.
            structFileNameUVED_RUB.PADL_NPP_CHEKED = IIf(stTextName.Trim = "1", True, False)

            stTextName = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_NPP_COUNT_SYMBOLS", gBCCASSETFileName)
            If stTextName.Trim.Length > 0 Then
                ' Convert.ToInt32 throws on non-numeric text, which jumps to the Catch and leaves
                ' the remaining keys unread.
                structFileNameUVED_RUB.NPP_COUNT_SYMBOLS = Convert.ToInt32(stTextName.Trim)
            End If

            stTextName = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_FORMAT_D_REFER", gBCCASSETFileName)
            If stTextName.Trim.Length > 0 Then
                structFileNameUVED_RUB.FORMAT_D_REFER = Convert.ToInt32(stTextName.Trim)
            End If

            stTextName = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If stTextName.Trim.Length > 0 Then
                structFileNameUVED_RUB.FORMAT_CURRENT_DATE = Convert.ToInt32(stTextName.Trim)
            End If

            structFileNameUVED_RUB.BASE_NUMBER = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_BASE_NUMBER", gBCCASSETFileName)
            structFileNameUVED_RUB.INN = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_INN", gBCCASSETFileName)
            ' Only the short name is trimmed and kept only when non-empty; the other text values
            ' are stored exactly as read.
            stTextName = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_NAMER_TEXT", gBCCASSETFileName)
            If stTextName.Trim.Length > 0 Then
                structFileNameUVED_RUB.NAMER = stTextName.Trim
            End If
            structFileNameUVED_RUB.E_MAIL = INIFILES.GetPrivateIni(gAppName, "UVED_RUB_E_MAIL", gBCCASSETFileName)

        Catch ex As Exception
            ' The partly filled structure is kept, and the default layout below is not applied,
            ' because the function exits here.
            ReadTunerFileName = False
            MsgError("Ошибка при чтении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            Exit Function
        End Try

        ' UBound 0 means no item names were read. A default layout of 14 items (0 to 13) is built,
        ' with slot 14 spare as in the read loop. The free texts and formats set here replace any
        ' read from the ini file.
        If UBound(structFileNameUVED_RUB.ITEM_NAME) = 0 Then
            ReDim structFileNameUVED_RUB.ITEM_NAME(14)
            ReDim structFileNameUVED_RUB.ITEM_CHEKED(14)

            structFileNameUVED_RUB.ITEM_NAME(0) = "Произвольный текст 1" : structFileNameUVED_RUB.ITEM_CHEKED(0) = True : structFileNameUVED_RUB.FreeText1 = "УВЕДОМЛЕНИЕ_ПВРФ_"
            structFileNameUVED_RUB.ITEM_NAME(1) = "Текущая дата" : structFileNameUVED_RUB.ITEM_CHEKED(1) = True : structFileNameUVED_RUB.FORMAT_CURRENT_DATE = 0
            structFileNameUVED_RUB.ITEM_NAME(2) = "Произвольный текст 2" : structFileNameUVED_RUB.ITEM_CHEKED(2) = True : structFileNameUVED_RUB.FreeText2 = "_"
            structFileNameUVED_RUB.ITEM_NAME(3) = "ИНН Клиента Банка" : structFileNameUVED_RUB.ITEM_CHEKED(3) = True
            structFileNameUVED_RUB.ITEM_NAME(4) = "Произвольный текст 3" : structFileNameUVED_RUB.ITEM_CHEKED(4) = True : structFileNameUVED_RUB.FreeText3 = "_"
            structFileNameUVED_RUB.ITEM_NAME(5) = "Номер платежа" : structFileNameUVED_RUB.ITEM_CHEKED(5) = True : structFileNameUVED_RUB.PADL_NPP_CHEKED = True : structFileNameUVED_RUB.NPP_COUNT_SYMBOLS = 5
            structFileNameUVED_RUB.ITEM_NAME(6) = "Произвольный текст 4" : structFileNameUVED_RUB.ITEM_CHEKED(6) = True : structFileNameUVED_RUB.FreeText4 = "_"
            structFileNameUVED_RUB.ITEM_NAME(7) = "Дата платежа" : structFileNameUVED_RUB.ITEM_CHEKED(7) = True : structFileNameUVED_RUB.FORMAT_D_REFER = 0
            structFileNameUVED_RUB.ITEM_NAME(8) = "Базовый идентификатор Клиента Банка" : structFileNameUVED_RUB.ITEM_CHEKED(8) = False
            structFileNameUVED_RUB.ITEM_NAME(9) = "Краткое наименование Клиента Банка" : structFileNameUVED_RUB.ITEM_CHEKED(9) = False
            structFileNameUVED_RUB.ITEM_NAME(10) = "Произвольный текст 5" : structFileNameUVED_RUB.ITEM_CHEKED(10) = False
            structFileNameUVED_RUB.ITEM_NAME(11) = "Произвольный текст 6" : structFileNameUVED_RUB.ITEM_CHEKED(11) = False
            structFileNameUVED_RUB.ITEM_NAME(12) = "Произвольный текст 7" : structFileNameUVED_RUB.ITEM_CHEKED(12) = False
            structFileNameUVED_RUB.ITEM_NAME(13) = "E-mail Клиента Банка" : structFileNameUVED_RUB.ITEM_CHEKED(13) = False
        End If
    End Function

    ''' <summary>
    ''' Builds the file name for one grid row by joining the checked items in their stored order.
    ''' Item names not listed below add nothing. With the default layout the name is free text 1,
    ''' the current date, "_", the INN, "_", the padded payment number, "_" and the payment date.
    ''' The result is passed to AddAccountNumber and ".DOC" is appended.
    ''' </summary>
    Private Function MakeFileNameUVED(intRowIndex As Integer) As String
        MakeFileNameUVED = ""
        Dim i As Integer = 0
        Dim stNameFile As String = ""

        ' Stops at UBound − 1, so the spare last slot is never read.
        For i = 0 To UBound(structFileNameUVED_RUB.ITEM_NAME) - 1
            If structFileNameUVED_RUB.ITEM_CHEKED(i) = True Then
                Select Case structFileNameUVED_RUB.ITEM_NAME(i)
                    Case "Базовый идентификатор Клиента Банка"
                        ' Uses the row's TELEX value. When that is blank it falls back to the
                        ' configured BASE_NUMBER, and when both are blank it adds nothing.
                        If GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_RUB.BASE_NUMBER.Trim.Length > 0 Then
                                stNameFile &= structFileNameUVED_RUB.BASE_NUMBER.Trim
                            End If
                        Else
                            stNameFile &= GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
                        End If
                    Case "ИНН Клиента Банка"
                        If GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_RUB.INN.Trim.Length > 0 Then
                                stNameFile &= structFileNameUVED_RUB.INN.Trim
                            End If
                        Else
                            stNameFile &= GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
                        End If
                    Case "Номер платежа"
                        If structFileNameUVED_RUB.PADL_NPP_CHEKED = False Then
                            stNameFile &= GridDoc.Rows(intRowIndex).Cells("NPP").FormattedValue.ToString.Trim
                        Else
                            ' PadLeft only lengthens the number: with NPP_COUNT_SYMBOLS = 5, "42"
                            ' becomes "00042", while "1234567" stays as it is.
                            stNameFile &= GridDoc.Rows(intRowIndex).Cells("NPP").FormattedValue.ToString.Trim.PadLeft(structFileNameUVED_RUB.NPP_COUNT_SYMBOLS, "0"c)
                        End If
                    Case "Дата платежа"
                        ' Formats 0 to 3 are handled here. Any other value adds nothing. The raw
                        ' cell Value is formatted, not FormattedValue.
                        Select Case structFileNameUVED_RUB.FORMAT_D_REFER
                            Case 0
                                stNameFile &= FormatDateForYYYY_MM_DD(GridDoc.Rows(intRowIndex).Cells("D_REFER").Value)
                            Case 1
                                stNameFile &= FormatDateForDD_MM_YYYY(GridDoc.Rows(intRowIndex).Cells("D_REFER").Value)
                            Case 2
                                stNameFile &= FormatDateForYYYYMMDD(GridDoc.Rows(intRowIndex).Cells("D_REFER").Value)
                            Case 3
                                stNameFile &= FormatDateForDDMMYYYY(GridDoc.Rows(intRowIndex).Cells("D_REFER").Value)
                        End Select
                    Case "Текущая дата"
                        ' Formats 0 to 7 are handled, and 4 to 7 add the time. Now is read for
                        ' each row, so rows named within one run can get different times.
                        Select Case structFileNameUVED_RUB.FORMAT_CURRENT_DATE
                            Case 0
                                stNameFile &= FormatDateForYYYY_MM_DD(Now)
                            Case 1
                                stNameFile &= FormatDateForDD_MM_YYYY(Now)
                            Case 2
                                stNameFile &= FormatDateForYYYYMMDD(Now)
                            Case 3
                                stNameFile &= FormatDateForDDMMYYYY(Now)
                            Case 4
                                stNameFile &= FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5
                                stNameFile &= FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6
                                stNameFile &= FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7
                                stNameFile &= FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select
                    Case "Краткое наименование Клиента Банка"
                        ' Uses the row's NAMER_S, then the configured NAMER, then the row's NAMER.
                        ' Each choice is passed through GetWriteFileName.
                        If GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_RUB.NAMER.Trim.Length > 0 Then
                                stNameFile &= GetWriteFileName(structFileNameUVED_RUB.NAMER.Trim)
                            Else
                                stNameFile &= GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim)
                            End If
                        Else
                            stNameFile &= GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim)
                        End If

                    Case "E-mail Клиента Банка"
                        ' The grid e-mail is passed through GetWriteFileName, but the configured
                        ' fallback is added as it stands, as are the INN and base-number
                        ' fallbacks.
                        If GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_RUB.E_MAIL.Trim.Length > 0 Then
                                stNameFile &= structFileNameUVED_RUB.E_MAIL.Trim
                            End If
                        Else
                            stNameFile &= GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim)
                        End If
                    Case "Произвольный текст 1"
                        stNameFile &= structFileNameUVED_RUB.FreeText1
                    Case "Произвольный текст 2"
                        stNameFile &= structFileNameUVED_RUB.FreeText2
                    Case "Произвольный текст 3"
                        stNameFile &= structFileNameUVED_RUB.FreeText3
                    Case "Произвольный текст 4"
                        stNameFile &= structFileNameUVED_RUB.FreeText4
                    Case "Произвольный текст 5"
                        stNameFile &= structFileNameUVED_RUB.FreeText5
                    Case "Произвольный текст 6"
                        stNameFile &= structFileNameUVED_RUB.FreeText6
                    Case "Произвольный текст 7"
                        stNameFile &= structFileNameUVED_RUB.FreeText7
                    Case Else
                End Select
            Else
            End If
        Next i
        ' CInt needs a numeric RESIDENT_ID in the row; the bank ID comes from BCCAS.Current.
        MakeFileNameUVED = AddAccountNumber(BCCAS.Current.Bank.ID, CInt(GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").Value), stNameFile) & ".DOC"

    End Function

    Private Sub MnuPreview_Click(sender As Object, e As EventArgs)
        Preview()
    End Sub

    Private Sub btnTunerHelp_Click(sender As Object, e As EventArgs) Handles btnTunerHelp.Click
        VK.ViewHelp("TEMPLATE_UVED_RUB_181I.htm")
    End Sub

    Private Sub btnTunerRekvResident_Click(sender As Object, e As EventArgs) Handles btnTunerRekvResident.Click
        ' Passes the form's current resident and type settings to the dialog as Int16 values.
        ' After the dialog closes, the resident settings are reread from the ini file whatever the
        ' dialog's result.
        Dim frm As New FrmUVED_TunerRekvResident
        frm.Parent_Form = Me.Name
        frm.PR_NOTREZ = Convert.ToInt16(PR_NOTREZ)
        frm.PR_REZ = Convert.ToInt16(PR_REZ)
        frm.TYPE_B = Convert.ToInt16(TYPE_B)
        frm.TYPE_F = Convert.ToInt16(TYPE_F)
        frm.TYPE_I = Convert.ToInt16(TYPE_I)
        frm.TYPE_P = Convert.ToInt16(TYPE_P)
        frm.TYPE_U = Convert.ToInt16(TYPE_U)
        frm.NameReport = NameReport.Trim

        frm.ShowDialog()

        Call Me.ReadFromIniRekvResident()
    End Sub

    Private Sub btnMonth_DATE_MAKE_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_MAKE.Click
        ' ввод даты 
        Dim ssDate = TxtDATE_MAKE.Text.Trim
        ' Opens the calendar at the current text. An empty sDate on return leaves the text
        ' unchanged, so closing without a date keeps the old value.
        Dim objFrm As New FrmMonth(ssDate, False)
        objFrm.ShowDialog()
        TxtDATE_MAKE.Text = IIf(objFrm.sDate.Trim.Length > 0, objFrm.sDate.Trim, TxtDATE_MAKE.Text)
    End Sub

    Private Sub btnMonth_D_REFER_C_Click(sender As Object, e As EventArgs) Handles btnMonth_D_REFER_C.Click
        ' ввод даты 
        Dim ssDate = txtD_REFER_BEG.Text.Trim
        ' Same as the make-date picker, applied to the period start box.
        Dim objFrm As New FrmMonth(ssDate, False)
        objFrm.ShowDialog()
        txtD_REFER_BEG.Text = IIf(objFrm.sDate.Trim.Length > 0, objFrm.sDate.Trim, txtD_REFER_BEG.Text)
    End Sub

    Private Sub btnMonth_D_REFER_PO_Click(sender As Object, e As EventArgs) Handles btnMonth_D_REFER_PO.Click
        ' ввод даты 
        Dim ssDate = txtD_REFER_END.Text.Trim
        ' Same as the make-date picker, applied to the period end box.
        Dim objFrm As New FrmMonth(ssDate, False)
        objFrm.ShowDialog()
        txtD_REFER_END.Text = IIf(objFrm.sDate.Trim.Length > 0, objFrm.sDate.Trim, txtD_REFER_END.Text)
    End Sub

End Class

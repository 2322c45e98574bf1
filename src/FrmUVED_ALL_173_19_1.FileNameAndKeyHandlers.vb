' Keeps two folder settings, the templates folder and the letters folder, in sync with their text
' boxes: each is saved through SetPath and exposed in gPathTemplate or gPathLetters, and the
' template folder is also given a copy of the template DOC from the application folder.
' ReadTunerFileName fills structFileNameUVED_ALL_173_19_1 from the INI file gBCCASSETFileName, or
' with a default layout when no items are stored. MakeFileNameUVED then reads that structure to
' build one output file name per GridDoc row, so ReadTunerFileName has to run before any name is
' built. The remaining handlers move focus to the next control on Enter, check the days field and
' the date box, open helper dialogs, and delete the preview folder when the form closes.
Partial Public Class FrmUVED_ALL_173_19_1
    Inherits System.Windows.Forms.Form

    '******************************************************************************
    'Установка пути к каталогу с шаблонами
    Private Sub TxtTemplatePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTemplatePath.TextChanged
        ' Both template buttons start disabled and are enabled again only at the very end, after
        ' the path is saved and the template file is in place; every early exit leaves them off.
        btnTunerTemplate.Enabled = False
        btnRestoreTemplate.Enabled = False

        ' The global is cleared first, so unless the whole check succeeds the rest of the form
        ' sees no template folder.
        gPathTemplate = ""
        ' While the box has focus the text may be a partial path, so the check waits for Validated.
        If sender IsNot Nothing AndAlso TxtTemplatePath.Focused Then Exit Sub

        ' The setting is saved when the text, set in code or validated, names an existing folder.
        If TxtTemplatePath.Text.Trim.Length > 0 AndAlso System.IO.Directory.Exists(TxtTemplatePath.Text.Trim) Then
            Dim errInfo As String = "Ошибка записи информации в файл " & vbCrLf & gBCCASSETFileName

            Try
                ' Stores the trimmed path under the key PathTemplate; if this throws, the message
                ' is shown and gPathTemplate stays empty.
                SetPath(False, "PathTemplate", TxtTemplatePath.Text.Trim())

            Catch ex As Exception
                Beep()
                MsgBox(errInfo & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Сообщение об ошибке")
                Exit Sub
            End Try

            ' The global is assigned only after the save has succeeded.
            gPathTemplate = TxtTemplatePath.Text.Trim

            ' A trailing backslash is dropped because the code below always adds "\" itself;
            ' "C:\Tmpl\" becomes "C:\Tmpl". The text is already known to be non-empty after Trim,
            ' so Length - 1 is at least 0.
            If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
                gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
            End If

            ' When the chosen folder lacks the template, a copy is taken from gAppBCCASPath. If
            ' the copy fails, gPathTemplate stays set but the buttons remain disabled.
            If System.IO.File.Exists(gPathTemplate & "\" & "TEMPLATE_UVED_ALL_173_19_1_181I.DOC") = False Then
                Try
                    FileCopy(gAppBCCASPath & "\" & "TEMPLATE_UVED_ALL_173_19_1_181I.DOC", gPathTemplate & "\" & "TEMPLATE_UVED_ALL_173_19_1_181I.DOC")
                Catch ex As Exception
                    Beep()
                    MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & gAppBCCASPath & "\" & "TEMPLATE_UVED_ALL_173_19_1_181I.DOC" & vbCrLf & "в каталог с шаблонами в файл " & vbCrLf & gPathTemplate & "\" & "TEMPLATE_UVED_ALL_173_19_1_181I.DOC" & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Сообщение об ошибке")
                    Exit Sub
                End Try
            End If

            ' This is the only place the template buttons are enabled: the folder exists, the path
            ' is saved and the template file is present.
            btnTunerTemplate.Enabled = True
            btnRestoreTemplate.Enabled = True
        End If
    End Sub

    Private Sub TxtTemplatePath_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles TxtTemplatePath.Validated
        ' Passing Nothing as sender gets past the Focused guard, so the full check runs once the
        ' user has finished editing the box.
        TxtTemplatePath_TextChanged(Nothing, EventArgs.Empty)
    End Sub
    '******************************************************************************
    'Установка пути к каталогу с файлами прглашений на рассмотрение ЛО
    Private Sub TxtFilePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFilePath.TextChanged
        ' Unlike the template box there is no focus guard here, so the check runs on each
        ' keystroke, and SetPath is called whenever the current text names an existing folder,
        ' including folders passed through while typing.
        gPathLetters = ""

        If TxtFilePath.Text.Trim.Length > 0 AndAlso System.IO.Directory.Exists(TxtFilePath.Text.Trim) Then
            Dim errInfo As String = "Ошибка записи информации в файл " & vbCrLf & gBCCASSETFileName

            Try
                SetPath(False, "PathLetters", TxtFilePath.Text.Trim())

            Catch ex As Exception
                Beep()
                MsgBox(errInfo & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Сообщение об ошибке")
                Exit Sub
            End Try

            ' gPathLetters holds a value only when the folder exists and its save succeeded;
            ' otherwise it stays empty from the first line.
            gPathLetters = TxtFilePath.Text.Trim
        End If

    End Sub
    '******************************************************************************
    'Журналирование
    Private Sub btnShowJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowJournal.Click
        ' The journal opens as a modal dialog and is disposed once it closes, after which
        ' btnSelect_Click runs again with the original sender.
        Dim frm As New FrmUVED_ALL_173_19_1_LOG
        frm.ShowDialog()
        frm.Dispose()

        btnSelect_Click(sender, EventArgs.Empty)
    End Sub
    '******************************************************************************
    'Форма закрывается
    Private Sub FrmUVED_VAL_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' On closing, the preview folder is deleted with all its contents; a blank name is skipped
        ' and any exception is swallowed, so a locked file never stops the form from closing.
        If strDirPreview.Trim.Length > 0 Then
            Try
                If System.IO.Directory.Exists(strDirPreview.Trim) Then
                    System.IO.Directory.Delete(strDirPreview.Trim, True)
                End If

            Catch ex As Exception
            End Try
        End If

    End Sub
    '******************************************************************************
    'Проверка настроек формирования имени файла
    Private Function ReadTunerFileName() As Boolean
        ' Returns False only when reading the INI throws; in that case the defaults block is
        ' skipped and the structure may be left partly filled.
        Dim Status As Boolean = True                                      'Статус

        Dim Ind As Integer = 0
        Dim strValue As String = ""                     'Значение из таблицы INI

        'Настройки
        ReDim structFileNameUVED_ALL_173_19_1.ITEM_NAME(0)
        ReDim structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(0)

        structFileNameUVED_ALL_173_19_1.FreeText1 = ""
        structFileNameUVED_ALL_173_19_1.FreeText2 = ""
        structFileNameUVED_ALL_173_19_1.FreeText3 = ""
        structFileNameUVED_ALL_173_19_1.FreeText4 = ""
        structFileNameUVED_ALL_173_19_1.FreeText5 = ""
        structFileNameUVED_ALL_173_19_1.FreeText6 = ""
        structFileNameUVED_ALL_173_19_1.FreeText7 = ""

        structFileNameUVED_ALL_173_19_1.FORMAT_CURRENT_DATE = 0

        structFileNameUVED_ALL_173_19_1.BASE_NUMBER = ""
        structFileNameUVED_ALL_173_19_1.INN = ""
        structFileNameUVED_ALL_173_19_1.NAMER = ""
        structFileNameUVED_ALL_173_19_1.E_MAIL = ""

        Try
            'Настройки имени файла
            Ind = 0
            ' Reads the pairs ITEM_NAME0/ITEM_CHEKED0, ITEM_NAME1/ITEM_CHEKED1 and so on, up to
            ' index 100, stopping at the first blank value. For example, if keys 0 to 4 exist and
            ' 5 is absent, the loop ends with Ind = 5, UBound(ITEM_NAME) = 5, and items 0 to 4 are
            ' filled.
            Do While Ind <= 100
                strValue = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_ITEM_NAME" & Ind.ToString.Trim, gBCCASSETFileName)
                If strValue.Trim.Length <= 0 Then Exit Do
                ReDim Preserve structFileNameUVED_ALL_173_19_1.ITEM_NAME(Ind + 1)
                structFileNameUVED_ALL_173_19_1.ITEM_NAME(Ind) = strValue.Trim

                strValue = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_ITEM_CHEKED" & Ind.ToString.Trim, gBCCASSETFileName)
                If strValue.Trim.Length <= 0 Then Exit Do
                ReDim Preserve structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(Ind + 1)
                ' Only the text "1" counts as checked; any other non-blank value is stored as
                ' unchecked.
                structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(Ind) = IIf(strValue.Trim = "1", True, False)

                Ind += 1
            Loop

            structFileNameUVED_ALL_173_19_1.FreeText1 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT1", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1.FreeText2 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT2", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1.FreeText3 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT3", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1.FreeText4 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT4", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1.FreeText5 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT5", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1.FreeText6 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT6", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1.FreeText7 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT7", gBCCASSETFileName)

            strValue = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            ' A blank value keeps format 0. Non-numeric text makes Convert.ToInt32 throw, which
            ' goes to the Catch and returns False.
            If strValue.Trim.Length > 0 Then structFileNameUVED_ALL_173_19_1.FORMAT_CURRENT_DATE = Convert.ToInt32(strValue.Trim)

            structFileNameUVED_ALL_173_19_1.BASE_NUMBER = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_BASE_NUMBER", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1.INN = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_INN", gBCCASSETFileName)

            strValue = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_NAMER_TEXT", gBCCASSETFileName)
            ' NAMER is replaced only by a non-blank, trimmed value, whereas the other settings are
            ' stored exactly as read.
            If strValue.Trim.Length > 0 Then structFileNameUVED_ALL_173_19_1.NAMER = strValue.Trim

            structFileNameUVED_ALL_173_19_1.E_MAIL = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_E_MAIL", gBCCASSETFileName)

        Catch ex As Exception
            Status = False
            MsgError("Ошибка при чтении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            ' The jump skips the defaults block, so a failed read never has default items mixed
            ' into it.
            GoTo metkaExit
        End Try

        'Настройки по умолчанию
        If UBound(structFileNameUVED_ALL_173_19_1.ITEM_NAME) = 0 Then
            ReDim structFileNameUVED_ALL_173_19_1.ITEM_NAME(12)
            ReDim structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(12)

            structFileNameUVED_ALL_173_19_1.ITEM_NAME(0) = "Произвольный текст 1"
            structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(0) = True
            structFileNameUVED_ALL_173_19_1.FreeText1 = "УВЕДОМЛЕНИЕ__OНОС"

            structFileNameUVED_ALL_173_19_1.ITEM_NAME(1) = "Текущая дата"
            structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(1) = True
            structFileNameUVED_ALL_173_19_1.FORMAT_CURRENT_DATE = 0

            structFileNameUVED_ALL_173_19_1.ITEM_NAME(2) = "Произвольный текст 2"
            structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(2) = True
            structFileNameUVED_ALL_173_19_1.FreeText2 = "_"

            structFileNameUVED_ALL_173_19_1.ITEM_NAME(3) = "ИНН Клиента Банка"
            structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(3) = True

            structFileNameUVED_ALL_173_19_1.ITEM_NAME(4) = "Произвольный текст 3"
            structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(4) = True
            structFileNameUVED_ALL_173_19_1.FreeText3 = "_"

            structFileNameUVED_ALL_173_19_1.ITEM_NAME(5) = "Базовый идентификатор Клиента Банка"
            structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(5) = False

            structFileNameUVED_ALL_173_19_1.ITEM_NAME(6) = "Краткое наименование Клиента Банка"
            structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(6) = False

            structFileNameUVED_ALL_173_19_1.ITEM_NAME(7) = "Произвольный текст 4"
            structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(7) = False

            structFileNameUVED_ALL_173_19_1.ITEM_NAME(8) = "Произвольный текст 5"
            structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(8) = False

            structFileNameUVED_ALL_173_19_1.ITEM_NAME(9) = "Произвольный текст 6"
            structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(9) = False

            structFileNameUVED_ALL_173_19_1.ITEM_NAME(10) = "Произвольный текст 7"
            structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(10) = False

            structFileNameUVED_ALL_173_19_1.ITEM_NAME(11) = "E-mail Клиента Банка"
            structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(11) = False

        End If

' Reached both after a normal read and from the Catch, so Status alone tells the caller which path
' was taken.
metkaExit:

        ReadTunerFileName = Status
    End Function
    '******************************************************************************
    'Формирование имени файла по настройкам
    Private Function MakeFileNameUVED(ByVal intRowIndex As Integer) As String
        ' Builds the name by concatenating the enabled items in their stored order, so the order
        ' of the INI items is the order of the parts in the name. Unchecked items add nothing, and
        ' so do names that match no Case.
        MakeFileNameUVED = ""

        Dim Ind As Integer = 0
        Dim strWriteFileName As String = ""         'Строка имени файла без расширения

        'Формируем имя файла для записи
        For Ind = 0 To UBound(structFileNameUVED_ALL_173_19_1.ITEM_NAME) - 1
            If structFileNameUVED_ALL_173_19_1.ITEM_CHEKED(Ind) = True Then
                Select Case structFileNameUVED_ALL_173_19_1.ITEM_NAME(Ind)
                    Case "Базовый идентификатор Клиента Банка"                                  'Базовый идентификатор Клиента Банка
                        ' The row's TELEX cell takes priority; when it is blank the BASE_NUMBER
                        ' setting is used instead, and when both are blank this part adds nothing.
                        If GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString().Trim.Length = 0 Then
                            If structFileNameUVED_ALL_173_19_1.BASE_NUMBER.Trim.Length > 0 Then strWriteFileName += structFileNameUVED_ALL_173_19_1.BASE_NUMBER.Trim
                        Else
                            strWriteFileName = strWriteFileName & GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString().Trim
                        End If

                    Case "ИНН Клиента Банка"                                                    'ИНН Клиента Банка
                        ' Same fallback as the base identifier: the INN cell of the row first,
                        ' then the INN setting, otherwise nothing.
                        If GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString().Trim.Length = 0 Then
                            If structFileNameUVED_ALL_173_19_1.INN.Trim.Length > 0 Then strWriteFileName += structFileNameUVED_ALL_173_19_1.INN.Trim
                        Else
                            strWriteFileName = strWriteFileName & GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString().Trim
                        End If

                    Case "Текущая дата"                                                         'Текущая дата
                        ' Now is read on every call, so with formats 4 to 7, which include
                        ' seconds, rows processed at different moments get different names. A
                        ' format value outside 0 to 7 adds nothing.
                        Select Case structFileNameUVED_ALL_173_19_1.FORMAT_CURRENT_DATE
                            Case 0                                                              'ГГГГ-ММ-ДД
                                strWriteFileName = strWriteFileName & FormatDateForYYYY_MM_DD(Now)
                            Case 1                                                              'ДД.ММ.ГГГГ
                                strWriteFileName = strWriteFileName & FormatDateForDD_MM_YYYY(Now)
                            Case 2                                                              'ГГГГММДД
                                strWriteFileName = strWriteFileName & FormatDateForYYYYMMDD(Now)
                            Case 3                                                              'ДДММГГГГ
                                strWriteFileName = strWriteFileName & FormatDateForDDMMYYYY(Now)
                            Case 4                                                              'ГГГГ-ММ-ДД чч.мм.cc
                                strWriteFileName = strWriteFileName & FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5                                                              'ДД.ММ.ГГГГ чч.мм.cc
                                strWriteFileName = strWriteFileName & FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6                                                              'ГГГГММДДччммcc
                                strWriteFileName = strWriteFileName & FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7                                                              'ДДММГГГГччммcc
                                strWriteFileName = strWriteFileName & FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select

                    Case "Краткое наименование Клиента Банка"                                   'Краткое наименование Клиента Банка
                        ' Three-level fallback: the row's short name NAMER_S, then the NAMER
                        ' setting, then the row's full NAMER cell. Every one of these passes
                        ' through GetWriteFileName before it is appended.
                        If GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString().Trim.Length = 0 Then
                            If structFileNameUVED_ALL_173_19_1.NAMER.Trim.Length > 0 Then
                                strWriteFileName = strWriteFileName & GetWriteFileName(structFileNameUVED_ALL_173_19_1.NAMER.Trim)
                            Else
                                strWriteFileName = strWriteFileName & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString().Trim)
                            End If
                        Else
                            strWriteFileName = strWriteFileName & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString().Trim)
                        End If

                    Case "E-mail Клиента Банка"                                                 'E-mail Клиента Банка
                        If GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString().Trim.Length = 0 Then
                            ' The row's e-mail passes through GetWriteFileName, but the E_MAIL
                            ' setting used as the fallback is appended with only a Trim.
                            If structFileNameUVED_ALL_173_19_1.E_MAIL.Trim.Length > 0 Then strWriteFileName += structFileNameUVED_ALL_173_19_1.E_MAIL.Trim
                        Else
                            strWriteFileName = strWriteFileName & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString().Trim)
                        End If

                    Case "Произвольный текст 1"                                                 'Произвольный текст 1
                        ' Free texts are appended exactly as stored, without Trim or
                        ' GetWriteFileName, so leading or trailing spaces in the INI end up in the
                        ' name.
                        strWriteFileName = strWriteFileName & structFileNameUVED_ALL_173_19_1.FreeText1

                    Case "Произвольный текст 2"                                                 'Произвольный текст 2
                        strWriteFileName = strWriteFileName & structFileNameUVED_ALL_173_19_1.FreeText2

                    Case "Произвольный текст 3"                                                 'Произвольный текст 3
                        strWriteFileName = strWriteFileName & structFileNameUVED_ALL_173_19_1.FreeText3

                    Case "Произвольный текст 4"                                                 'Произвольный текст 4
                        strWriteFileName = strWriteFileName & structFileNameUVED_ALL_173_19_1.FreeText4

                    Case "Произвольный текст 5"                                                 'Произвольный текст 5
                        strWriteFileName = strWriteFileName & structFileNameUVED_ALL_173_19_1.FreeText5

                    Case "Произвольный текст 6"                                                 'Произвольный текст 6
                        strWriteFileName = strWriteFileName & structFileNameUVED_ALL_173_19_1.FreeText6

                    Case "Произвольный текст 7"                                                 'Произвольный текст 7
                        strWriteFileName = strWriteFileName & structFileNameUVED_ALL_173_19_1.FreeText7
                End Select
            End If
        Next Ind

        ' The assembled base name goes to AddAccountNumber together with the current bank ID and
        ' the row's RESIDENT_ID, and ".DOC" is added to its result, so the extension is always
        ' last.
        MakeFileNameUVED = AddAccountNumber(BCCAS.Current.Bank.ID, CInt(GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").Value), strWriteFileName) & ".DOC"

    End Function
    '******************************************************************************
    'Настройки имени файла
    Private Sub btnTunerHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerHelp.Click
        ' Opens the help page that describes the template and the file-name settings.
        ViewHelp("TEMPLATE_UVED_ALL_173_19_1_181I.htm")
    End Sub
    '******************************************************************************
    Private Sub btnTunerRekvResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTunerRekvResident.Click
        'Реквизиты резидентов
        Dim frm As New FrmUVED_TunerRekvResident
        ' The settings form receives this form's name, the report name and the filter flags
        ' converted to Int16; once it closes, ReadFromIniRekvResident reloads the requisites so
        ' the changes take effect here.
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
        frm.Dispose()

        ReadFromIniRekvResident()
    End Sub
    '******************************************************************************
    Private Sub mskDAYS_BEFORE_D_OZHID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskDAYS_BEFORE_D_OZHID.KeyDown
        ' Enter moves to the next control in tab order, wrapping around and including nested
        ' controls; e.Handled keeps the key from reaching the control's own handling.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    '******************************************************************************
    Private Sub mskDAYS_BEFORE_D_OZHID_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskDAYS_BEFORE_D_OZHID.LostFocus
        ' A blank field is filled with "999"; a value of 0 or less brings up a warning and focus
        ' is put back in the field.
        If mskDAYS_BEFORE_D_OZHID.Text.Trim.Length > 0 Then
            If CInt(mskDAYS_BEFORE_D_OZHID.Text) <= 0 Then
                Beep()
                MsgBox("Укажите значение больше 0.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                mskDAYS_BEFORE_D_OZHID.Focus()
            End If
        Else
            mskDAYS_BEFORE_D_OZHID.Text = "999"
        End If
    End Sub
    '******************************************************************************
    Private Sub CmbStatusUved_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbStatusUved.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    '******************************************************************************
    Private Sub chk173_1_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chk173_1_1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    '******************************************************************************
    Private Sub chk173_1_2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chk173_1_2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    '******************************************************************************
    Private Sub btnMonth_DATE_MAKE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE.Click
        Dim frm As FrmMonth = New FrmMonth(TxtDATE_MAKE.Text.Trim, False)
        frm.ShowDialog()

        ' The picker leaves sDate blank when no date is chosen, and in that case the existing text
        ' is kept.
        TxtDATE_MAKE.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, TxtDATE_MAKE.Text)
    End Sub
    '******************************************************************************
    Private Sub chk173_1_3_OSN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chk173_1_3_OSN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    '******************************************************************************
    Private Sub chk173_1_3_PROC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chk173_1_3_PROC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on this last checkbox jumps straight to TxtFIO rather than to the next control
            ' in tab order.
            TxtFIO.Focus()
        End If
    End Sub
    '******************************************************************************
    Private Sub chkboxToFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxToFile.CheckedChanged
        ' The DOC and PDF choices can be changed only while file output is checked.
        rbtnDOC.Enabled = chkboxToFile.Checked
        rbtnPDF.Enabled = chkboxToFile.Checked
    End Sub
    '******************************************************************************
    Private Sub GridDoc_new_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        If Not GridDoc.CurrentRow Is Nothing Then
            ' Shows the position as "current / total" with a 1-based row number, and the name from
            ' the current row; when GridDocCount is 0 the labels read "0 / 0" with a blank name.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            LbNAMER.Text = IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
        End If
    End Sub
    '******************************************************************************
    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDATE_MAKE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    '******************************************************************************
    Private Sub TxtFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    '******************************************************************************
    Private Sub TxtDOLGNOST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDOLGNOST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    '******************************************************************************
    Private Sub txtTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    '******************************************************************************
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    '******************************************************************************
    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub
    '******************************************************************************
    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    '******************************************************************************
    Private Sub TxtDATE_MAKE_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.LostFocus
        ' The date box is handled in two stages: FiltrInputDate runs on every change, and
        ' FormatInputDate runs once focus leaves, so the final form is applied only when editing
        ' ends.
        FormatInputDate(TxtDATE_MAKE, True)
    End Sub
    '******************************************************************************
    Private Sub TxtDATE_MAKE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.TextChanged
        FiltrInputDate(TxtDATE_MAKE)
    End Sub
    '******************************************************************************
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' Searches the residents combo using the DS_Residents data set and its RESIDENT field.
        FindInCmb(cmbResidents, True, True, "RESIDENT", DS_Residents)
    End Sub
End Class

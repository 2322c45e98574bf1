' Handles the letter-template and folder settings of the form and starts document selection. It
' finds, opens and restores the letter template, picks the template and output folders, and saves
' them through SetPath. It also reruns the selection after filters change or after the journal
' closes, and loads file-name settings from the INI file into structFileNameUVED_ENDPS. The
' TextChanged handlers clear gPathTemplate and gPathLetters, then fill them again only when the
' typed directory exists and saving it succeeds. TunerTemplate and RestoreTemplate rebuild
' gPathTemplate from the text box themselves. Closing the form deletes the preview directory.
#Region "Imports"

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft


#End Region ' Imports

Partial Public Class FrmUVED_ENDPS
    Inherits System.Windows.Forms.Form

#Region " Поля "

#End Region ' Поля

#Region "Шаблон"

    ''' <summary>
    ''' Builds the full template path from TxtTemplatePath, shows an error and stops if the file is
    ''' missing, and otherwise opens it with ShowByViewerFromReestr using this form's handle. It
    ''' requires a non-empty TxtTemplatePath, because the trailing-character check reads index
    ''' Length - 1.
    ''' </summary>
    Private Sub TunerTemplate()

        Dim strTemplatePath As String = ""

        gPathTemplate = TxtTemplatePath.Text.Trim

        ' One trailing backslash is dropped so that joining with "\" gives a single separator. For
        ' example, "C:\T\" becomes "C:\T", and the file path becomes
        ' "C:\T\TEMPLATE_UVED_ENDPS_181I.DOC".
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If

        strTemplatePath = gPathTemplate & "\" & "TEMPLATE_UVED_ENDPS_181I.DOC"

        ' If the existence check itself throws, the exception text is shown and the template is
        ' not opened.
        Try
            If Not IO.File.Exists(strTemplatePath) Then
                Beep()
                MsgBox("Не найден файл с шаблоном письма:" & Chr(13) & Chr(10) _
                     & strTemplatePath, MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, _
                     "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном письма:" & Chr(13) & Chr(10) _
                 & strTemplatePath & Chr(13) & Chr(10) _
                 & ex.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, _
                 "Сообщение об ошибке")
            Exit Sub
        End Try

        ShowByViewerFromReestr(strTemplatePath, Me.Handle, False)

    End Sub

    ''' <summary>
    ''' Replaces the working template in the template folder with the .BAC backup kept in
    ''' gAppBCCASPath. The backup is checked first, so nothing in the template folder is touched
    ''' when there is no backup.
    ''' </summary>
    Private Sub RestoreTemplate()

        Dim strTemplatePath As String = ""
        Dim strBacTemplatePath As String = ""

        strBacTemplatePath = gAppBCCASPath & "\" & "TEMPLATE_UVED_ENDPS_181I.BAC"

        Try
            If Not IO.File.Exists(strBacTemplatePath) Then
                Beep()
                MsgBox("Не найден файл с резерной копией шаблона письма:" & Chr(13) & Chr(10) _
                     & strBacTemplatePath, MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, _
                     "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с резерной копией шаблона письма:" & Chr(13) & Chr(10) _
                 & strBacTemplatePath & Chr(13) & Chr(10) _
                 & ex.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, _
                 "Сообщение об ошибке")
            Exit Sub
        End Try

        gPathTemplate = TxtTemplatePath.Text.Trim
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If

        strTemplatePath = gPathTemplate & "\" & "TEMPLATE_UVED_ENDPS_181I.DOC"

        ' The user is asked to confirm only when a template already exists, and anything but OK
        ' leaves it in place. An exception from this check is ignored, and the restore goes on as
        ' if no file were there.
        Try
            If IO.File.Exists(strTemplatePath) Then
                Beep()
                If MsgBox("Существующий шаблон письма:" & Chr(13) & Chr(10) _
                        & strTemplatePath & Chr(13) & Chr(10) _
                        & "будет заменён резерной копией шаблона письма:" & Chr(13) & Chr(10) _
                        & strBacTemplatePath & Chr(13) & Chr(10) & Chr(13) & Chr(10) _
                        & "Выполнить замену ?" _
                        , MsgBoxStyle.OkCancel + MsgBoxStyle.Information, _
                         "Запрос на подтверждение выполнения операции") <> MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try

        ' The old file is deleted first, and errors such as a missing file are ignored. If the
        ' copy below then fails, the error is shown and the folder has no template until a later
        ' restore or until TxtTemplatePath_TextChanged copies it in again.
        Try
            Kill(strTemplatePath)
        Catch ex As Exception
        End Try

        Try
            FileCopy(strBacTemplatePath, strTemplatePath)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при копировании файла шаблона " & Chr(13) & Chr(10) _
                 & strBacTemplatePath & Chr(13) & Chr(10) _
                 & "в файл " & Chr(13) & Chr(10) _
                 & strTemplatePath & Chr(13) & Chr(10) _
                 & ex.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, _
                 "Сообщение об ошибке")
            Exit Sub
        End Try

        ' The form's own Text is used as the caption of the success message.
        MsgBox("Шаблон письма восстановлен из резервной копии.", _
               MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton1, Text)

    End Sub

#End Region ' Шаблон

#Region "СЧЕТЧИК ОТОБРАННЫХ ДОКУМЕНТОВ"

    ''' <summary>
    ''' The dialog opens at the typed output folder only when Dir with the Directory attribute
    ''' returns a non-empty name. Errors from Dir are ignored, so the dialog then opens at its
    ''' default location. Choosing OK writes the path to TxtFilePath, which raises
    ''' TxtFilePath_TextChanged to save it.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        Dim strDirToBrowse As String

        strDirToBrowse = TxtFilePath.Text.Trim

        If strDirToBrowse.Length > 0 Then

            If strDirToBrowse.Substring(strDirToBrowse.Length - 1, 1) = "\" Then
                strDirToBrowse = strDirToBrowse.Substring(0, strDirToBrowse.Length - 1)
            End If

            Try
                If Dir(strDirToBrowse, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strDirToBrowse
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If

        FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' The filter groups and the action buttons are locked while the selection runs, and the count
    ''' labels are cleared. This method re-enables only the two groups, not btnPreview or btnMake.
    ''' FillGrid gets False only when the sender is btnSelect. For example, btnClear passes
    ''' btnSelect and gets FillGrid(False), while btnShowJournal passes its own sender and gets
    ''' FillGrid(True).
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        GbTuner.Enabled = False
        GbUslOtbora.Enabled = False

        btnPreview.Enabled = False
        btnMake.Enabled = False

        GridDocCount = 0
        LbCount.Text = ""
        LbNAMER.Text = ""

        If Not CheckUslOtbora() Then
            GoTo EndOfCode
        End If

        If sender Is btnSelect Then
            FillGrid(False)
        Else
            FillGrid(True)
        End If

' Both paths arrive here, a failed CheckUslOtbora and a finished FillGrid, so the filter groups
' are always unlocked again.
EndOfCode:

        GbTuner.Enabled = True
        GbUslOtbora.Enabled = True

    End Sub

    ''' <summary>
    ''' Resets every filter to its first entry and then reruns the selection as if btnSelect had
    ''' been pressed. Only cmbResidents is checked for being empty. The other combo boxes must hold
    ''' at least one item, or setting SelectedIndex = 0 throws.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If
        cmbKodContract.SelectedIndex = 0
        txtD_END_BEG.Text = ""
        txtD_END_END.Text = ""

        CmbStatusUved.SelectedIndex = 0
        rbtnAll.Checked = True

        btnSelect_Click(btnSelect, EventArgs.Empty)

    End Sub

#End Region ' СЧЕТЧИК ОТОБРАННЫХ ДОКУМЕНТОВ

#Region "Обозреватель назначения шаблона - каталога, где будут храниться шаблоны"

    ''' <summary>
    ''' Works like BtnFolderBrowser_Click, but for the template folder. Setting TxtTemplatePath.Text
    ''' raises TxtTemplatePath_TextChanged, which checks and saves the new path unless the box has
    ''' focus.
    ''' </summary>
    Private Sub BtnFolderTemplateBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderTemplateBrowser.Click

        Dim strDirToBrowse As String

        strDirToBrowse = TxtTemplatePath.Text.Trim

        If strDirToBrowse.Length > 0 Then

            If strDirToBrowse.Substring(strDirToBrowse.Length - 1, 1) = "\" Then
                strDirToBrowse = strDirToBrowse.Substring(0, strDirToBrowse.Length - 1)
            End If

            Try
                If Dir(strDirToBrowse, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strDirToBrowse
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtTemplatePath.Text = FolderBrowserDialog1.SelectedPath
        End If

        FolderBrowserDialog1.Dispose()

    End Sub

    Private Sub btnRestoreTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreTemplate.Click

        RestoreTemplate()

    End Sub

#End Region ' Обозреватель назначения шаблона - каталога, где будут храниться шаблоны

#Region "Формирование имени файла и Тюнирование файла настроек"

    ''' <summary>
    ''' The flag is cleared before the modal dialog opens, so settings are reloaded only if the
    ''' dialog itself sets saveFlag_Update_OK to True.
    ''' </summary>
    Private Sub btnTunerFileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerFileName.Click

        Dim FrmTunerUVED_ENDPS As New FrmTunerUVED_ENDPS

        FrmTunerUVED_ENDPS.saveFlag_Update_OK = False
        FrmTunerUVED_ENDPS.ShowDialog()

        If FrmTunerUVED_ENDPS.saveFlag_Update_OK Then
            ReadTunerFileName()
        End If

    End Sub

    ''' <summary>
    ''' The steps run in order: check that the directory exists, save it under "PathTemplate", set
    ''' gPathTemplate without its trailing backslash, copy the default template in if needed, then
    ''' enable the buttons. If saving fails, the method stops early and gPathTemplate stays empty.
    ''' </summary>
    Private Sub TxtTemplatePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemplatePath.TextChanged

        ' The buttons stay disabled and gPathTemplate stays empty until the text names an
        ' existing directory that was saved without error.
        btnTunerTemplate.Enabled = False
        btnRestoreTemplate.Enabled = False

        gPathTemplate = ""
        ' While the box has focus the text may be a partial path, so the check waits for Validated.
        If sender IsNot Nothing AndAlso TxtTemplatePath.Focused Then Exit Sub
        If TxtTemplatePath.Text.Trim.Length > 0 Then
            If IO.Directory.Exists(TxtTemplatePath.Text.Trim) Then
                Dim mess As String = "Ошибка записи информации в файл " & Chr(13) & Chr(10) _
                                   & gBCCASSETFileName

                Try
                    SetPath(False, "PathTemplate", TxtTemplatePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(mess & Chr(13) & Chr(10) & ex.ToString, _
                            MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, _
                            "Сообщение об ошибке")
                    Exit Sub
                End Try

                gPathTemplate = TxtTemplatePath.Text.Trim
                If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
                    gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
                End If

                ' When the folder has no template, the application's copy from gAppBCCASPath is
                ' placed there so that TunerTemplate can find a file. An existing template is
                ' never overwritten here. If this copy fails, gPathTemplate is already set but
                ' both buttons stay disabled.
                If Not IO.File.Exists(gPathTemplate & "\TEMPLATE_UVED_ENDPS_181I.DOC") Then
                    Try
                        FileCopy(gAppBCCASPath & "\TEMPLATE_UVED_ENDPS_181I.DOC" _
                                        , gPathTemplate & "\TEMPLATE_UVED_ENDPS_181I.DOC")
                    Catch ex As Exception
                        Beep()
                        MsgBox("Ошибка при копировании файла шаблона " & Chr(13) & Chr(10) _
                             & gAppBCCASPath & "\TEMPLATE_UVED_ENDPS_181I.DOC" & Chr(13) & Chr(10) _
                             & "в каталог с шаблонами в файл " & Chr(13) & Chr(10) _
                             & gPathTemplate & "\TEMPLATE_UVED_ENDPS_181I.DOC" & Chr(13) & Chr(10) _
                                & ex.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, _
                                 "Сообщение об ошибке")
                        Exit Sub
                    End Try
                End If

                btnTunerTemplate.Enabled = True
                btnRestoreTemplate.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Passing Nothing as the sender skips the focus guard in TextChanged, so the final text is
    ''' checked once editing ends.
    ''' </summary>
    Private Sub TxtTemplatePath_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemplatePath.Validated
        TxtTemplatePath_TextChanged(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Follows the same pattern for the output folder, but without a focus guard or button
    ''' handling. Each change that names an existing directory is saved under "PathLetters" right
    ''' away. Unlike gPathTemplate, gPathLetters keeps any trailing backslash.
    ''' </summary>
    Private Sub TxtFilePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFilePath.TextChanged

        gPathLetters = ""
        If TxtFilePath.Text.Trim.Length > 0 Then
            If IO.Directory.Exists(TxtFilePath.Text.Trim) Then
                Dim mess As String = "Ошибка записи информации в файл " & Chr(13) & Chr(10) _
                                   & gBCCASSETFileName

                Try
                    SetPath(False, "PathLetters", TxtFilePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(mess & Chr(13) & Chr(10) & ex.ToString, _
                            MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, _
                            "Сообщение об ошибке")
                    Exit Sub
                End Try

                gPathLetters = TxtFilePath.Text.Trim
            End If
        End If

    End Sub

#End Region ' Формирование имени файла и Тюнирование файла настроек

#Region "ЖУРНАЛ"

    ''' <summary>
    ''' After the journal dialog closes, the selection is refreshed. Because the sender is
    ''' btnShowJournal, btnSelect_Click calls FillGrid(True).
    ''' </summary>
    Private Sub btnShowJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowJournal.Click

        Dim FrmUVED_ENDPS_LOG As New FrmUVED_ENDPS_LOG

        FrmUVED_ENDPS_LOG.ShowDialog()

        btnSelect_Click(sender, EventArgs.Empty)

    End Sub

#End Region ' ЖУРНАЛ

#Region "OTHER"

    ''' <summary>
    ''' Removes the preview directory and everything in it. Errors are ignored so that the form can
    ''' still close.
    ''' </summary>
    Private Sub FrmUVED_ENDPS_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        If strDirPreview.Trim.Length > 0 Then
            Try
                If IO.Directory.Exists(strDirPreview.Trim) Then
                    IO.Directory.Delete(strDirPreview.Trim, True)
                End If
            Catch ex As Exception
            End Try
        End If


    End Sub

    ''' <summary>
    ''' First resets structFileNameUVED_ENDPS to its defaults. It then reads item names and flags
    ''' from section gAppName of gBCCASSETFileName, followed by the single-value settings. The
    ''' result is True unless an exception occurs; in that case it shows the error and returns
    ''' False, leaving the structure partly loaded. When no item name was read, the default layout
    ''' below is filled in.
    ''' </summary>
    Private Function ReadTunerFileName() As Boolean

        ReadTunerFileName = True

        Dim Ind As Integer = 0
        Dim Text As String = ""

        Const CntAllItem As Integer = 100

        ' Each array starts with one slot and grows to Ind + 1 for every item read, so one spare
        ' slot always stays at the end. UBound(ITEM_NAME) therefore equals the number of names
        ' loaded. For example, 3 names give ITEM_NAME(0..3) with UBound 3, and 0 names leave
        ' UBound 0.
        ReDim structFileNameUVED_ENDPS.ITEM_NAME(0)
        ReDim structFileNameUVED_ENDPS.ITEM_CHEKED(0)

        structFileNameUVED_ENDPS.FreeText1 = ""
        structFileNameUVED_ENDPS.FreeText2 = ""
        structFileNameUVED_ENDPS.FreeText3 = ""
        structFileNameUVED_ENDPS.FreeText4 = ""
        structFileNameUVED_ENDPS.FreeText5 = ""
        structFileNameUVED_ENDPS.FreeText6 = ""
        structFileNameUVED_ENDPS.FreeText7 = ""
        structFileNameUVED_ENDPS.PADL_NPP_CHEKED = True
        structFileNameUVED_ENDPS.NPP_COUNT_SYMBOLS = 5
        structFileNameUVED_ENDPS.FORMAT_D_REFER = 0
        structFileNameUVED_ENDPS.FORMAT_CURRENT_DATE = 0

        structFileNameUVED_ENDPS.BASE_NUMBER = ""
        structFileNameUVED_ENDPS.INN = ""
        structFileNameUVED_ENDPS.NAMER = ""
        structFileNameUVED_ENDPS.E_MAIL = ""

        Try

            ' Reads at most 101 pairs, numbered 0 to 100, and stops at the first empty name or
            ' empty flag. If name n exists but its flag is empty, ITEM_NAME has already grown, so
            ' ITEM_NAME ends up with one more element than ITEM_CHEKED.
            For Ind = 0 To CntAllItem

                Text = GetPrivateIni(gAppName, "UVED_ENDPS_ITEM_NAME" & Ind.ToString.Trim, gBCCASSETFileName)
                If Text.Trim.Length <= 0 Then
                    Exit For
                End If
                ReDim Preserve structFileNameUVED_ENDPS.ITEM_NAME(Ind + 1)
                structFileNameUVED_ENDPS.ITEM_NAME(Ind) = Text.Trim

                Text = GetPrivateIni(gAppName, "UVED_ENDPS_ITEM_CHEKED" & Ind.ToString.Trim, gBCCASSETFileName)
                If Text.Trim.Length <= 0 Then
                    Exit For
                End If
                ReDim Preserve structFileNameUVED_ENDPS.ITEM_CHEKED(Ind + 1)
                ' Only the exact text "1" counts as checked. Any other value, including "0" or
                ' "yes", gives False.
                structFileNameUVED_ENDPS.ITEM_CHEKED(Ind) = IIf(Text.Trim = "1", True, False)

            Next Ind

            structFileNameUVED_ENDPS.FreeText1 = GetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT1", gBCCASSETFileName)

            structFileNameUVED_ENDPS.FreeText2 = GetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT2", gBCCASSETFileName)

            structFileNameUVED_ENDPS.FreeText3 = GetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT3", gBCCASSETFileName)

            structFileNameUVED_ENDPS.FreeText4 = GetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT4", gBCCASSETFileName)

            structFileNameUVED_ENDPS.FreeText5 = GetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT5", gBCCASSETFileName)

            structFileNameUVED_ENDPS.FreeText6 = GetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT6", gBCCASSETFileName)

            structFileNameUVED_ENDPS.FreeText7 = GetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT7", gBCCASSETFileName)

            ' Any value other than "1", including an empty one, sets the flag to False, so the
            ' True default set above does not survive this line.
            Text = GetPrivateIni(gAppName, "UVED_ENDPS_PADL_NPP_CHEKED", gBCCASSETFileName)
            structFileNameUVED_ENDPS.PADL_NPP_CHEKED = IIf(Text.Trim = "1", True, False)

            ' Empty values keep the defaults set above. Non-numeric text makes Convert.ToInt32
            ' throw, and the Catch then returns False.
            Text = GetPrivateIni(gAppName, "UVED_ENDPS_NPP_COUNT_SYMBOLS", gBCCASSETFileName)
            If Text.Trim.Length > 0 Then
                structFileNameUVED_ENDPS.NPP_COUNT_SYMBOLS = Convert.ToInt32(Text.Trim)
            End If

            Text = GetPrivateIni(gAppName, "UVED_ENDPS_FORMAT_D_REFER", gBCCASSETFileName)
            If Text.Trim.Length > 0 Then
                structFileNameUVED_ENDPS.FORMAT_D_REFER = Convert.ToInt32(Text.Trim)
            End If

            Text = GetPrivateIni(gAppName, "UVED_ENDPS_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If Text.Trim.Length > 0 Then
                structFileNameUVED_ENDPS.FORMAT_CURRENT_DATE = Convert.ToInt32(Text.Trim)
            End If

            structFileNameUVED_ENDPS.BASE_NUMBER = GetPrivateIni(gAppName, "UVED_ENDPS_BASE_NUMBER", gBCCASSETFileName)

            structFileNameUVED_ENDPS.INN = GetPrivateIni(gAppName, "UVED_ENDPS_INN", gBCCASSETFileName)

            ' NAMER is replaced only by a non-empty value and is stored trimmed. The other text
            ' settings are stored exactly as read.
            Text = GetPrivateIni(gAppName, "UVED_ENDPS_NAMER_TEXT", gBCCASSETFileName)
            If Text.Trim.Length > 0 Then
                structFileNameUVED_ENDPS.NAMER = Text.Trim
            End If

            structFileNameUVED_ENDPS.E_MAIL = GetPrivateIni(gAppName, "UVED_ENDPS_E_MAIL", gBCCASSETFileName)


        Catch ex As Exception
            ReadTunerFileName = False
            MsgError("Ошибка при чтении настроек имени файла." & Chr(13) & Chr(10) & ex.ToString, "Сообщение об ошибке")
            Exit Function
        End Try

        ' The default layout applies only when no item names were read. The arrays get 15 slots (0
        ' to 14): entries 0 to 7 are checked, entries 8 to 13 are unchecked, and slot 14 stays
        ' empty, matching the spare-slot rule above. The FreeText1 to FreeText4 and format values
        ' set here replace whatever was read from the file.
        If UBound(structFileNameUVED_ENDPS.ITEM_NAME) = 0 Then

            ReDim structFileNameUVED_ENDPS.ITEM_NAME(15 - 1)
            ReDim structFileNameUVED_ENDPS.ITEM_CHEKED(15 - 1)

            structFileNameUVED_ENDPS.ITEM_NAME(0) = "Произвольный текст 1"
            structFileNameUVED_ENDPS.ITEM_CHEKED(0) = True
            structFileNameUVED_ENDPS.FreeText1 = "ПИСЬМО_ИСТЕКШИЙ_УК_"

            structFileNameUVED_ENDPS.ITEM_NAME(1) = "Текущая дата"
            structFileNameUVED_ENDPS.ITEM_CHEKED(1) = True
            structFileNameUVED_ENDPS.FORMAT_CURRENT_DATE = 0

            structFileNameUVED_ENDPS.ITEM_NAME(2) = "Произвольный текст 2"
            structFileNameUVED_ENDPS.ITEM_CHEKED(2) = True
            structFileNameUVED_ENDPS.FreeText2 = "_"

            structFileNameUVED_ENDPS.ITEM_NAME(3) = "ИНН Клиента Банка"
            structFileNameUVED_ENDPS.ITEM_CHEKED(3) = True

            structFileNameUVED_ENDPS.ITEM_NAME(4) = "Произвольный текст 3"
            structFileNameUVED_ENDPS.ITEM_CHEKED(4) = True
            structFileNameUVED_ENDPS.FreeText3 = "_"

            structFileNameUVED_ENDPS.ITEM_NAME(5) = "Номер УК"
            structFileNameUVED_ENDPS.ITEM_CHEKED(5) = True
            structFileNameUVED_ENDPS.PADL_NPP_CHEKED = True
            structFileNameUVED_ENDPS.NPP_COUNT_SYMBOLS = 5

            structFileNameUVED_ENDPS.ITEM_NAME(6) = "Произвольный текст 4"
            structFileNameUVED_ENDPS.ITEM_CHEKED(6) = True
            structFileNameUVED_ENDPS.FreeText4 = "_"

            structFileNameUVED_ENDPS.ITEM_NAME(7) = "Дата платежа"
            structFileNameUVED_ENDPS.ITEM_CHEKED(7) = True
            structFileNameUVED_ENDPS.FORMAT_D_REFER = 0

            structFileNameUVED_ENDPS.ITEM_NAME(8) = "Базовый идентификатор Клиента Банка"
            structFileNameUVED_ENDPS.ITEM_CHEKED(8) = False

            structFileNameUVED_ENDPS.ITEM_NAME(9) = "Краткое наименование Клиента Банка"
            structFileNameUVED_ENDPS.ITEM_CHEKED(9) = False

            structFileNameUVED_ENDPS.ITEM_NAME(10) = "Произвольный текст 5"
            structFileNameUVED_ENDPS.ITEM_CHEKED(10) = False


            structFileNameUVED_ENDPS.ITEM_NAME(11) = "Произвольный текст 6"
            structFileNameUVED_ENDPS.ITEM_CHEKED(11) = False

            structFileNameUVED_ENDPS.ITEM_NAME(12) = "Произвольный текст 7"
            structFileNameUVED_ENDPS.ITEM_CHEKED(12) = False

            structFileNameUVED_ENDPS.ITEM_NAME(13) = "E-mail Клиента Банка"
            structFileNameUVED_ENDPS.ITEM_CHEKED(13) = False

        End If

    End Function

#End Region ' OTHER


End Class

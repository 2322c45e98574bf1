' Handles the buttons, folder boxes and file-name settings of the notification form. Clearing
' resets the filters and reruns the selection. The template and output folder boxes save a path to
' the settings file only when the folder exists, and the template buttons are enabled only once
' the template file is in that folder. ReadTunerFileName fills structFileNameUVED_ALL_DT from the
' settings file, or uses a default layout when no parts are stored. MakeFileNameUVED then walks
' that layout for one grid row to build the output file name. Closing the form deletes the preview
' folder.
Imports ELSANOR.VK
Imports BCCAS.Data
Imports BCCAS
Imports System.Math
Imports ClosedXML.Excel
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class FrmUVED_ALL_DT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets each filter to its neutral state, then calls the select handler with btnSelect as
    ''' sender so the grid is rebuilt from the cleared criteria.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        'Отчистка реквизитов
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        txtD_LOAD_BEG.Text = ""
        txtD_LOAD_END.Text = ""
        CmbStatusUved.SelectedIndex = 0
        chkDTinVBK.Checked = False
        chkDTnoSPD.Checked = False
        btnSelect_Click(btnSelect, System.EventArgs.Empty)

    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Preview()
    End Sub
    'Настройка шаблона для печати ПОРУЧЕНИЯ
    Private Sub btnTunerTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTunerTemplate.Click
        TunerTemplate()
    End Sub
    ' Выбор каталога с шаблонами
    Private Sub BtnFolderTemplateBrowser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderTemplateBrowser.Click
        ' Preselects the folder already typed in the box, if it exists, so the dialog opens there
        ' instead of at its previous selection.
        Dim strDir As String = TxtTemplatePath.Text.Trim

        If strDir.Length > 0 Then
            ' A trailing backslash is removed first, so "C:\T\" is checked as "C:\T".
            If strDir.Substring(strDir.Length - 1, 1) = "\" Then strDir = strDir.Substring(0, strDir.Length - 1)
            Try
                ' Dir returns the folder name, or an empty string when nothing matches; a non-zero
                ' length converts to True. Exceptions from invalid path text are swallowed so the
                ' dialog still opens.
                If Dir(strDir, FileAttribute.Directory).Trim.Length Then FolderBrowserDialog1.SelectedPath = strDir
            Catch ex As Exception

            End Try
        End If


        ' Writing the chosen path into TxtTemplatePath raises its TextChanged handler, which
        ' checks and saves the path when the box does not hold focus.
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            TxtTemplatePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    Private Sub btnRestoreTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestoreTemplate.Click
        RestoreTemplate()
    End Sub
    ' Настройка имени файла по поручениям
    Private Sub btnTunerFileName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTunerFileName.Click

        Dim frm As New FrmTunerUVED_ALL_DT

        ' The flag is cleared before the dialog opens and read after it is closed and disposed, so
        ' the file-name layout is reloaded only when the dialog reports a save.
        FrmTunerUVED_ALL_DT.saveFlag_Update_OK = False

        frm.ShowDialog()
        frm.Dispose()

        If FrmTunerUVED_ALL_DT.saveFlag_Update_OK Then
            ReadTunerFileName()
        End If
    End Sub
    ' Проверка пути каталога с шаблонами на корректность
    Private Sub TxtTemplatePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemplatePath.TextChanged

        ' The buttons are disabled and gPathTemplate is cleared before any check, so every early
        ' exit (focus, missing folder, save or copy error) leaves the template unusable until the
        ' full check passes.
        btnTunerTemplate.Enabled = False
        btnRestoreTemplate.Enabled = False
        gPathTemplate = ""
        ' While the box has focus the text may be a partial path, so the check waits for Validated.
        If sender IsNot Nothing AndAlso TxtTemplatePath.Focused Then Exit Sub

        ' TextChanged fires on every keystroke. A partly typed path clears gPathTemplate, and a text
        ' set in code or validated that names an existing folder is written to the settings.
        If TxtTemplatePath.Text.Trim.Length > 0 AndAlso Directory.Exists(TxtTemplatePath.Text.Trim) Then

            ' The message names the settings file gBCCASSETFileName, where VK.SetPath stores the
            ' folder under the key "PathTemplate".
            Dim strMSG As String = "Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName

            Try
                VK.SetPath(False, "PathTemplate", TxtTemplatePath.Text.Trim)
            Catch ex As Exception
                Beep()
                MsgBox(strMSG & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                ' On a save error the method returns with gPathTemplate still empty and both
                ' buttons disabled.
                Return
            End Try

            gPathTemplate = TxtTemplatePath.Text.Trim
            ' Removes a trailing backslash so the file name can be appended with one separator:
            ' "C:\T\" becomes "C:\T", giving "C:\T\TEMPLATE_UVED_ALL_DT_181I.DOC". Substring is
            ' safe here because the earlier check ensures a non-empty path.
            If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)

            ' The default template is copied from the application folder only when the target
            ' folder lacks it, so an edited template there is never overwritten.
            If System.IO.File.Exists((gPathTemplate & "\TEMPLATE_UVED_ALL_DT_181I.DOC")) = False Then
                Try
                    FileSystem.FileCopy(gAppBCCASPath & "\TEMPLATE_UVED_ALL_DT_181I.DOC", gPathTemplate & "\TEMPLATE_UVED_ALL_DT_181I.DOC")
                Catch ex As Exception
                    Beep()
                    MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & _
                           gAppBCCASPath & "\TEMPLATE_UVED_ALL_DT_181I.DOC" & vbNewLine & _
                           "в каталог с шаблонами в файл " & vbNewLine & _
                           gPathTemplate & "\TEMPLATE_UVED_ALL_DT_181I.DOC" & vbNewLine & ex.ToString, _
                           MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    ' After a failed copy, gPathTemplate keeps the saved folder but the template
                    ' buttons stay disabled.
                    Return
                End Try
            End If


            ' Both template buttons are enabled only when the folder was saved and contains the
            ' template file.
            btnTunerTemplate.Enabled = True
            btnRestoreTemplate.Enabled = True

        End If
    End Sub

    Private Sub TxtTemplatePath_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles TxtTemplatePath.Validated
        ' Passing Nothing as sender skips the focus guard in TextChanged, so the full check and
        ' save run once editing of the box ends.
        TxtTemplatePath_TextChanged(Nothing, EventArgs.Empty)
    End Sub

    ' Проверка пути каталога с выходными файлами на корректность
    Private Sub TxtFilePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFilePath.TextChanged

        ' gPathLetters holds a value only while the text names an existing folder that was saved
        ' under "PathLetters". There is no focus guard here, so every keystroke that forms an
        ' existing folder path saves it at once.
        gPathLetters = ""
        If TxtFilePath.Text.Trim.Length > 0 AndAlso Directory.Exists(TxtFilePath.Text.Trim) Then

            Dim strMSG As String = "Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName
            Try
                VK.SetPath(False, "PathLetters", TxtFilePath.Text.Trim)
            Catch ex As Exception
                Beep()
                MsgBox(strMSG & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                ' On a save error gPathLetters stays empty.
                Return
            End Try
            gPathLetters = TxtFilePath.Text.Trim
        End If

    End Sub
   
    Private Sub btnShowJournal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowJournal.Click
        Dim frm As New FrmUVED_ALL_DT_LOG
        frm.ShowDialog()
        frm.Dispose()
        ' The grid is reloaded after the journal dialog closes, with the journal button passed on
        ' as sender.
        btnSelect_Click(sender, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The preview folder is deleted recursively, together with its contents. Any error is ignored
    ''' so that closing the form is never blocked.
    ''' </summary>
    Private Sub FrmUVED_DT_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If strDirPreview.Trim.Length > 0 Then
            Try
                If System.IO.Directory.Exists(strDirPreview.Trim) Then System.IO.Directory.Delete(strDirPreview.Trim, True)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when reading throws; in that case the values read before the error are
    ''' kept and the default layout is not applied.
    ''' </summary>
    Private Function ReadTunerFileName() As Boolean
        Dim ReadOK As Boolean = True
        Dim i As Integer = 0
        Dim strLine As String = ""
        ' Resets the arrays to one empty slot and every field to empty or zero, so no values from
        ' an earlier read survive.
        ReDim structFileNameUVED_ALL_DT.ITEM_NAME(0 To 0)
        ReDim structFileNameUVED_ALL_DT.ITEM_CHEKED(0 To 0)
        structFileNameUVED_ALL_DT.FreeText1 = ""
        structFileNameUVED_ALL_DT.FreeText2 = ""
        structFileNameUVED_ALL_DT.FreeText3 = ""
        structFileNameUVED_ALL_DT.FreeText4 = ""
        structFileNameUVED_ALL_DT.FreeText5 = ""
        structFileNameUVED_ALL_DT.FreeText6 = ""
        structFileNameUVED_ALL_DT.FreeText7 = ""
        structFileNameUVED_ALL_DT.FORMAT_CURRENT_DATE = 0
        structFileNameUVED_ALL_DT.BASE_NUMBER = ""
        structFileNameUVED_ALL_DT.INN = ""
        structFileNameUVED_ALL_DT.NAMER = ""
        structFileNameUVED_ALL_DT.E_MAIL = ""

        Try
            i = 0
            ' Reads pairs of keys UVED_ALL_DT_ITEM_NAME{i} and UVED_ALL_DT_ITEM_CHEKED{i} and
            ' stops at the first blank value. At most 101 pairs are read, for i from 0 to 100.
            Do
                strLine = GetPrivateIni(gAppName, "UVED_ALL_DT_ITEM_NAME" & i.ToString.Trim, gBCCASSETFileName)
                If strLine.Trim.Length <= 0 Then Exit Do
                ' Each array grows to i + 1, so its upper bound always sits one past the last item
                ' read. With keys 0 to 2 present, ITEM_NAME ends as (0 To 3), and MakeFileNameUVED
                ' loops up to UBound - 1 = 2.
                ReDim Preserve structFileNameUVED_ALL_DT.ITEM_NAME(0 To i + 1)
                structFileNameUVED_ALL_DT.ITEM_NAME(i) = strLine.Trim

                strLine = GetPrivateIni(gAppName, "UVED_ALL_DT_ITEM_CHEKED" & i.ToString.Trim, gBCCASSETFileName)
                If strLine.Trim.Length <= 0 Then Exit Do
                ReDim Preserve structFileNameUVED_ALL_DT.ITEM_CHEKED(0 To i + 1)
                ' Only the exact text "1" counts as checked; any other non-blank value means
                ' unchecked.
                structFileNameUVED_ALL_DT.ITEM_CHEKED(i) = IIf(strLine.Trim = "1", True, False)

                i += 1
                If i > 100 Then Exit Do
            Loop

            structFileNameUVED_ALL_DT.FreeText1 = GetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT1", gBCCASSETFileName)
            structFileNameUVED_ALL_DT.FreeText2 = GetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT2", gBCCASSETFileName)
            structFileNameUVED_ALL_DT.FreeText3 = GetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT3", gBCCASSETFileName)
            structFileNameUVED_ALL_DT.FreeText4 = GetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT4", gBCCASSETFileName)
            structFileNameUVED_ALL_DT.FreeText5 = GetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT5", gBCCASSETFileName)
            structFileNameUVED_ALL_DT.FreeText6 = GetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT6", gBCCASSETFileName)
            structFileNameUVED_ALL_DT.FreeText7 = GetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT7", gBCCASSETFileName)

            strLine = GetPrivateIni(gAppName, "UVED_ALL_DT_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            ' A non-numeric value makes Convert.ToInt32 throw. The Catch then reports the error
            ' and returns False.
            If strLine.Trim.Length > 0 Then structFileNameUVED_ALL_DT.FORMAT_CURRENT_DATE = Convert.ToInt32(strLine.Trim)

            structFileNameUVED_ALL_DT.BASE_NUMBER = GetPrivateIni(gAppName, "UVED_ALL_DT_BASE_NUMBER", gBCCASSETFileName)
            structFileNameUVED_ALL_DT.INN = GetPrivateIni(gAppName, "UVED_ALL_DT_INN", gBCCASSETFileName)
            strLine = GetPrivateIni(gAppName, "UVED_ALL_DT_NAMER_TEXT", gBCCASSETFileName)
            ' The name is kept only when non-blank; otherwise NAMER stays empty, which lets
            ' MakeFileNameUVED fall back to the full name from the grid.
            If strLine.Trim.Length > 0 Then structFileNameUVED_ALL_DT.NAMER = strLine.Trim
            structFileNameUVED_ALL_DT.E_MAIL = GetPrivateIni(gAppName, "UVED_ALL_DT_E_MAIL", gBCCASSETFileName)

        Catch ex As Exception
            ReadOK = False
            MsgError("Ошибка при чтении настроек имени файла." & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return ReadOK
        End Try
        ' A bound of 0 means that no UVED_ALL_DT_ITEM_NAME0 key was found. The default layout is
        ' built in memory only and is not written back. It holds 12 parts at indexes 0 to 11, and
        ' the arrays run to 12 to keep the spare slot.
        If UBound(structFileNameUVED_ALL_DT.ITEM_NAME) = 0 Then
            ReDim structFileNameUVED_ALL_DT.ITEM_NAME(0 To 12)
            ReDim structFileNameUVED_ALL_DT.ITEM_CHEKED(0 To 12)
            '---------------------------------------------------
            structFileNameUVED_ALL_DT.ITEM_NAME(0) = "Произвольный текст 1"
            structFileNameUVED_ALL_DT.ITEM_CHEKED(0) = True
            ' With the defaults, a name is FreeText1, then the date as yyyy-mm-dd, then "_", the
            ' INN and another "_". FreeText2 and FreeText3 are overwritten here even if the
            ' settings held other values.
            structFileNameUVED_ALL_DT.FreeText1 = "УВЕДОМЛЕНИЕ_ОДТ_"
            '---------------------------------------------------
            structFileNameUVED_ALL_DT.ITEM_NAME(1) = "Текущая дата"
            structFileNameUVED_ALL_DT.ITEM_CHEKED(1) = True
            structFileNameUVED_ALL_DT.FORMAT_CURRENT_DATE = 0 'yyyy-mm-dd
            '---------------------------------------------------
            structFileNameUVED_ALL_DT.ITEM_NAME(2) = "Произвольный текст 2"
            structFileNameUVED_ALL_DT.ITEM_CHEKED(2) = True
            structFileNameUVED_ALL_DT.FreeText2 = "_"
            '---------------------------------------------------
            structFileNameUVED_ALL_DT.ITEM_NAME(3) = "ИНН Клиента Банка"
            structFileNameUVED_ALL_DT.ITEM_CHEKED(3) = True
            '---------------------------------------------------
            structFileNameUVED_ALL_DT.ITEM_NAME(4) = "Произвольный текст 3"
            structFileNameUVED_ALL_DT.ITEM_CHEKED(4) = True
            structFileNameUVED_ALL_DT.FreeText3 = "_"
            '---------------------------------------------------
            structFileNameUVED_ALL_DT.ITEM_NAME(5) = "Базовый идентификатор Клиента Банка"
            structFileNameUVED_ALL_DT.ITEM_CHEKED(5) = False
            '---------------------------------------------------
            structFileNameUVED_ALL_DT.ITEM_NAME(6) = "Краткое наименование Клиента Банка"
            structFileNameUVED_ALL_DT.ITEM_CHEKED(6) = False
            '---------------------------------------------------
            structFileNameUVED_ALL_DT.ITEM_NAME(7) = "Произвольный текст 4"
            structFileNameUVED_ALL_DT.ITEM_CHEKED(7) = False
            '---------------------------------------------------
            structFileNameUVED_ALL_DT.ITEM_NAME(8) = "Произвольный текст 5"
            structFileNameUVED_ALL_DT.ITEM_CHEKED(8) = False
            '---------------------------------------------------
            structFileNameUVED_ALL_DT.ITEM_NAME(9) = "Произвольный текст 6"
            structFileNameUVED_ALL_DT.ITEM_CHEKED(9) = False
            '---------------------------------------------------
            structFileNameUVED_ALL_DT.ITEM_NAME(10) = "Произвольный текст 7"
            structFileNameUVED_ALL_DT.ITEM_CHEKED(10) = False
            '---------------------------------------------------
            structFileNameUVED_ALL_DT.ITEM_NAME(11) = "E-mail Клиента Банка"
            structFileNameUVED_ALL_DT.ITEM_CHEKED(11) = False

        End If
        Return ReadOK
    End Function
    ''' <summary>
    ''' Builds the name from the checked parts in layout order, choosing each part by its display
    ''' text. Text that matches no Case adds nothing, and so does a date format outside 0 to 7.
    ''' </summary>
    Private Function MakeFileNameUVED(ByVal intRowIndex As Integer) As String
        Dim FileNameUVED As String = ""
        Dim i As Integer = 0
        Dim strFileName As String = ""
        For i = 0 To UBound(structFileNameUVED_ALL_DT.ITEM_NAME) - 1
            If structFileNameUVED_ALL_DT.ITEM_CHEKED(i) Then
                Select Case structFileNameUVED_ALL_DT.ITEM_NAME(i)
                    Case "Базовый идентификатор Клиента Банка"
                        ' The TELEX cell supplies the base identifier. When it is blank, the
                        ' BASE_NUMBER from the settings is used if non-blank; otherwise the part
                        ' is skipped. INN below follows the same rule.
                        If GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_DT.BASE_NUMBER.Trim.Length > 0 Then strFileName &= structFileNameUVED_ALL_DT.BASE_NUMBER.Trim
                        Else
                            strFileName &= GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
                        End If
                    Case "ИНН Клиента Банка"
                        If GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_DT.INN.Trim.Length > 0 Then strFileName &= structFileNameUVED_ALL_DT.INN.Trim
                        Else
                            strFileName &= GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
                        End If
                    Case "Текущая дата"
                        Select Case structFileNameUVED_ALL_DT.FORMAT_CURRENT_DATE
                            Case 0 'yyyy-mm-dd
                                strFileName &= FormatDateForYYYY_MM_DD(Now)
                            Case 1 'dd-mm-yyyy
                                strFileName &= FormatDateForDD_MM_YYYY(Now)
                            Case 2 'yyyymmdd
                                strFileName &= FormatDateForYYYYMMDD(Now)
                            Case 3 'ddmmyyyy
                                strFileName &= FormatDateForDDMMYYYY(Now)
                            Case 4 'yyyy-mm-dd_чч-мм-сс
                                strFileName &= FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5 'dd-mm-yyyy_чч-мм-сс
                                strFileName &= FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6 'yyyymmddччммсс
                                strFileName &= FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7 'ddmmyyyyччммсс
                                strFileName &= FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select
                    Case "Краткое наименование Клиента Банка"
                        ' The short name NAMER_S is used first, then NAMER from the settings, then
                        ' the full NAMER cell; each passes through GetWriteFileName.
                        If GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_DT.NAMER.Trim.Length > 0 Then
                                strFileName &= GetWriteFileName(structFileNameUVED_ALL_DT.NAMER.Trim)
                            Else
                                strFileName &= GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim)
                            End If
                        Else
                            strFileName &= GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim)
                        End If
                    Case "E-mail Клиента Банка"
                        If GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_DT.E_MAIL.Trim.Length > 0 Then strFileName &= structFileNameUVED_ALL_DT.E_MAIL.Trim
                        Else
                            strFileName &= GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim)
                        End If
                    Case "Произвольный текст 1"
                        strFileName &= structFileNameUVED_ALL_DT.FreeText1
                    Case "Произвольный текст 2"
                        strFileName &= structFileNameUVED_ALL_DT.FreeText2
                    Case "Произвольный текст 3"
                        strFileName &= structFileNameUVED_ALL_DT.FreeText3
                    Case "Произвольный текст 4"
                        strFileName &= structFileNameUVED_ALL_DT.FreeText4
                    Case "Произвольный текст 5"
                        strFileName &= structFileNameUVED_ALL_DT.FreeText5
                    Case "Произвольный текст 6"
                        strFileName &= structFileNameUVED_ALL_DT.FreeText6
                    Case "Произвольный текст 7"
                        strFileName &= structFileNameUVED_ALL_DT.FreeText7
                End Select
            End If
        Next
        ' AddAccountNumber receives the bank ID, the row's RESIDENT_ID and the assembled name, and
        ' ".DOC" is appended to its result.
        FileNameUVED = AddAccountNumber(BCCAS.Current.Bank.ID, CType(GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").Value, Integer), strFileName) & ".DOC"
        Return FileNameUVED
    End Function

    Private Sub btnTunerHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTunerHelp.Click
        VK.ViewHelp("TEMPLATE_UVED_ALL_DT_181I.htm")
    End Sub

    Private Sub btnTunerRekvResident_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTunerRekvResident.Click

        ' The form's current filter flags are passed as Int16 values, together with the report
        ' name. The details settings are reread after the dialog closes, however it was closed.
        With New FrmUVED_TunerRekvResident
            .Parent_Form = Me.Name
            .PR_NOTREZ = Convert.ToInt16(PR_NOTREZ)
            .PR_REZ = Convert.ToInt16(PR_REZ)
            .TYPE_B = Convert.ToInt16(TYPE_B)
            .TYPE_F = Convert.ToInt16(TYPE_F)
            .TYPE_I = Convert.ToInt16(TYPE_I)
            .TYPE_P = Convert.ToInt16(TYPE_P)
            .TYPE_U = Convert.ToInt16(TYPE_U)
            .NameReport = NameReport.Trim
            .ShowDialog()
            .Dispose()
        End With

        'Определение параметров реквизитов
        ReadFromIniRekvResident()

    End Sub
    Private Sub btnMonth_DATE_MAKE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE.Click
        ' FrmMonth starts from the current text. Its sDate replaces the box text only when
        ' non-empty, so closing without a choice leaves the box as it was.
        Dim frm As FrmMonth = New FrmMonth(TxtDATE_MAKE.Text.Trim, False)

        frm.ShowDialog()
        TxtDATE_MAKE.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, TxtDATE_MAKE.Text)
    End Sub
    ''' <summary>
    ''' Same pattern as above for the start of the load-date range, attached to
    ''' btnMonth_DATE_LOAD_C.
    ''' </summary>
    Private Sub btnMonth_DATE_MAKE_C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_LOAD_C.Click
        Dim frm As FrmMonth = New FrmMonth(txtD_LOAD_BEG.Text.Trim, False)

        frm.ShowDialog()
        txtD_LOAD_BEG.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, txtD_LOAD_BEG.Text)

    End Sub
    ''' <summary>
    ''' Same pattern for the end of the load-date range, attached to btnMonth_DATE_LOAD_PO.
    ''' </summary>
    Private Sub btnMonth_DATE_MAKE_PO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_LOAD_PO.Click
        Dim frm As FrmMonth = New FrmMonth(txtD_LOAD_END.Text.Trim, False)

        frm.ShowDialog()
        txtD_LOAD_END.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, txtD_LOAD_END.Text)
    End Sub

    Private Sub chkboxToFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxToFile.CheckedChanged
        ' The DOC and PDF choices can be used only while output to a file is checked.
        rbtnDOC.Enabled = chkboxToFile.Checked
        rbtnPDF.Enabled = chkboxToFile.Checked
    End Sub

    Private Sub GridDoc_NEW_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        If GridDoc.CurrentRow IsNot Nothing Then
            ' Shows the 1-based current row over GridDocCount, so the third of 15 rows reads "3 /
            ' 15", and an empty grid reads "0 / 0". IIf evaluates both branches, so the NAMER cell
            ' is read even when the count is 0; the CurrentRow check keeps that read valid.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            LbNAMER.Text = IIf(GridDocCount = 0, "", (GridDoc.CurrentRow.Cells("NAMER").FormattedValue).ToString)
        End If
    End Sub

End Class

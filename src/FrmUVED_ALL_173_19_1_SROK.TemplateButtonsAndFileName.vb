' Manages the notification template folder, the file-name settings and the button handlers of the
' notification form. RestoreTemplate and TxtTemplatePath_TextChanged keep a working copy of the
' notification .DOC template in the folder the user chose. Both fill that copy from a template
' file in gAppBCCASPath. ReadTunerFileName loads the file-name layout from the settings file into
' structFileNameUVED_ALL_173_19_1_SROK, and MakeFileNameUVED combines that layout with one GridDoc
' row to build a file name, so the layout must be read before any name is built. Several handlers
' go through btnSelect_Click, which runs FillGrid only after CheckUslOtbora succeeds, while the
' path text boxes rewrite the shared globals gPathTemplate and gPathLetters.
Imports System
Imports System.Math
Imports System.IO
Imports BCCAS.Bank
Imports BCCAS.Common
Imports BCCAS.BCCASExtensions
Imports ClosedXML.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System.Drawing.Text
Imports System.Web
Imports System.Data.SqlClient
Imports System.Net.Mail

Partial Public Class FrmUVED_ALL_173_19_1_SROK
    Inherits System.Windows.Forms.Form

#Region "FUNCTIONS"

    ''' <summary>
    ''' Replaces the working template in the chosen template folder with the .BAC backup kept in
    ''' gAppBCCASPath. It stops with a message if the backup is missing, if the user declines to
    ''' overwrite, or if the copy fails.
    ''' </summary>
    Private Sub RestoreTemplate()

        Dim strFileTemplate As String = ""
        Dim strFileTemplate_BAC As String = ""

        ' The backup always comes from the application folder, whatever folder TxtTemplatePath
        ' names; only the destination follows the text box.
        strFileTemplate_BAC = gAppBCCASPath & "\" & "TEMPLATE_UVED_ALL_173_19_1_SROK_181I.BAC"

        ' Существует ли файл с резерной копией шаблона уведомления
        Try
            If System.IO.File.Exists(strFileTemplate_BAC) = False Then
                Beep()
                MsgBox("Не найден файл с резерной копией шаблона уведомления:" & vbCrLf & strFileTemplate_BAC, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с резерной копией шаблона уведомления:" & vbCrLf & strFileTemplate_BAC & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        ' Путь к де-факто файлу шаблона

        gPathTemplate = TxtTemplatePath.Text.Trim
        ' A trailing backslash is dropped so that joining with "\" gives one separator, e.g.
        ' "C:\T\" becomes "C:\T" and then "C:\T\TEMPLATE_UVED_ALL_173_19_1_SROK_181I.DOC".
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If
        strFileTemplate = gPathTemplate & "\" & "TEMPLATE_UVED_ALL_173_19_1_SROK_181I.DOC"

        ' Если существует де-факто файл шаблона, удаляем его
        Try
            ' Confirmation is asked only when a working template already exists; with no file
            ' there, the restore goes ahead without asking. Errors from the existence check are
            ' swallowed, so they neither stop nor confirm the restore.
            If System.IO.File.Exists(strFileTemplate) = True Then
                Beep()
                If MsgBox("Существующий шаблон уведомления:" & vbCrLf &
                          strFileTemplate & vbCrLf &
                          "будет заменён резерной копией шаблона уведомления:" & vbCrLf &
                          strFileTemplate_BAC & vbCrLf & vbCrLf &
                          "Выполнить замену ?",
                          MsgBoxStyle.Information Or MsgBoxStyle.OkCancel,
                          "Запрос на подтверждение выполнения операции") <> MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try

        Try
            ' The delete runs whether or not the file exists, and its failure is ignored; any real
            ' problem with the destination surfaces in the copy step, which does report errors.
            Kill(strFileTemplate)
        Catch ex As Exception

        End Try

        ' Копируем резерный шаблон в де-факто шаблон
        Try
            FileCopy(strFileTemplate_BAC, strFileTemplate)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & strFileTemplate_BAC & vbCrLf &
                             "в файл " & vbCrLf & strFileTemplate & vbCrLf &
                             ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        ' The success message uses the form caption (Text) as its title.
        MsgBox("Шаблон уведомления восстановлен из резервной копии.", MsgBoxStyle.Information, Text)

    End Sub

    ''' <summary>
    ''' Loads the file-name layout from gBCCASSETFileName into structFileNameUVED_ALL_173_19_1_SROK.
    ''' It returns False only when reading or parsing throws; it returns True otherwise, including
    ''' when the default layout below is applied.
    ''' </summary>
    Private Function ReadTunerFileName() As Boolean

        Dim blnResult As Boolean = True
        Dim intIndex As Integer = 0
        Dim strValue As String = ""

        ' The arrays are shrunk to one spare slot first so items from an earlier read cannot
        ' survive, and so an upper bound of 0 afterwards means no item was read.
        ReDim structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(0)
        ReDim structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(0)
        structFileNameUVED_ALL_173_19_1_SROK.FreeText1 = ""
        structFileNameUVED_ALL_173_19_1_SROK.FreeText2 = ""
        structFileNameUVED_ALL_173_19_1_SROK.FreeText3 = ""
        structFileNameUVED_ALL_173_19_1_SROK.FreeText4 = ""
        structFileNameUVED_ALL_173_19_1_SROK.FreeText5 = ""
        structFileNameUVED_ALL_173_19_1_SROK.FreeText6 = ""
        structFileNameUVED_ALL_173_19_1_SROK.FreeText7 = ""
        structFileNameUVED_ALL_173_19_1_SROK.FORMAT_CURRENT_DATE = 0
        structFileNameUVED_ALL_173_19_1_SROK.BASE_NUMBER = ""
        structFileNameUVED_ALL_173_19_1_SROK.INN = ""
        structFileNameUVED_ALL_173_19_1_SROK.NAMER = ""
        structFileNameUVED_ALL_173_19_1_SROK.E_MAIL = ""

        Try
            ' Items are stored under numbered keys (…ITEM_NAME0, …ITEM_NAME1, …) and read in order
            ' until the first empty name or flag, with at most 101 items.
            For intIndex = 0 To 100
                strValue = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_ITEM_NAME" & intIndex.ToString.Trim, gBCCASSETFileName)
                If strValue.Trim.Length <= 0 Then Exit For
                ' Each array is kept one slot longer than the items read: after items 0, 1 and 2
                ' the upper bound is 3, which is why MakeFileNameUVED loops only to UBound - 1.
                ReDim Preserve structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(intIndex + 1)
                structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(intIndex) = strValue.Trim
                strValue = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_ITEM_CHEKED" & intIndex.ToString.Trim, gBCCASSETFileName)
                If strValue.Trim.Length <= 0 Then Exit For
                ReDim Preserve structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(intIndex + 1)
                ' Only the exact text "1" marks an item as enabled; any other non-empty value
                ' gives False.
                structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(intIndex) = CBool(IIf(strValue.Trim = "1", True, False))
            Next
            structFileNameUVED_ALL_173_19_1_SROK.FreeText1 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT1", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK.FreeText2 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT2", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK.FreeText3 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT3", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK.FreeText4 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT4", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK.FreeText5 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT5", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK.FreeText6 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT6", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK.FreeText7 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT7", gBCCASSETFileName)
            ' An empty date-format value leaves the format at 0, while non-numeric text makes
            ' Convert.ToInt32 throw, so the whole read ends in the Catch with False.
            strValue = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If strValue.Trim.Length > 0 Then
                structFileNameUVED_ALL_173_19_1_SROK.FORMAT_CURRENT_DATE = Convert.ToInt32(strValue.Trim)
            End If
            structFileNameUVED_ALL_173_19_1_SROK.BASE_NUMBER = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_BASE_NUMBER", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK.INN = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_INN", gBCCASSETFileName)
            strValue = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_NAMER_TEXT", gBCCASSETFileName)
            If strValue.Trim.Length > 0 Then
                structFileNameUVED_ALL_173_19_1_SROK.NAMER = strValue.Trim
            End If
            structFileNameUVED_ALL_173_19_1_SROK.E_MAIL = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_E_MAIL", gBCCASSETFileName)
        Catch ex As Exception
            ' On failure the default layout below is skipped, and the structure keeps whatever was
            ' read before the exception.
            blnResult = False
            MsgError("Ошибка при чтении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            Return blnResult
        End Try

        ' Настройки по умолчанию
        If UBound(structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME, 1) = 0 Then
            ' Reached when not even the first item name was found. It builds a twelve-item layout
            ' in slots 0–11, with slot 12 spare, matching the loop bound in MakeFileNameUVED. Only
            ' free text 1, the current date, free text 2, the client INN and free text 3 are
            ' enabled, so the default name is that text, the date, "_", the INN and "_".
            ReDim structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(12)
            ReDim structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(12)
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(0) = "Произвольный текст 1"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(0) = True
            structFileNameUVED_ALL_173_19_1_SROK.FreeText1 = "УВЕДОМЛЕНИЕ_OНОС"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(1) = "Текущая дата"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(1) = True
            ' Format 0 selects the FormatDateForYYYY_MM_DD branch in MakeFileNameUVED.
            structFileNameUVED_ALL_173_19_1_SROK.FORMAT_CURRENT_DATE = 0
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(2) = "Произвольный текст 2"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(2) = True
            structFileNameUVED_ALL_173_19_1_SROK.FreeText2 = "_"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(3) = "ИНН Клиента Банка"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(3) = True
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(4) = "Произвольный текст 3"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(4) = True
            structFileNameUVED_ALL_173_19_1_SROK.FreeText3 = "_"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(5) = "Базовый идентификатор Клиента Банка"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(5) = False
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(6) = "Краткое наименование Клиента Банка"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(6) = False
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(7) = "Произвольный текст 4"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(7) = False
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(8) = "Произвольный текст 5"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(8) = False
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(9) = "Произвольный текст 6"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(9) = False
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(10) = "Произвольный текст 7"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(10) = False
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(11) = "E-mail Клиента Банка"
            structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(11) = False
        End If

        Return blnResult

    End Function

    ''' <summary>
    ''' Builds the .DOC file name for one GridDoc row from the enabled layout items, in layout
    ''' order. It expects ReadTunerFileName to have filled the structure and intRowIndex to be a
    ''' valid row.
    ''' </summary>
    Private Function MakeFileNameUVED(ByVal intRowIndex As Integer) As String

        Dim strResult As String = ""
        Dim intIndex As Integer = 0
        Dim strFileName As String = ""

        ' The upper bound is excluded because the last array slot is the spare left by
        ' ReadTunerFileName.
        For intIndex = 0 To UBound(structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME, 1) - 1
            If structFileNameUVED_ALL_173_19_1_SROK.ITEM_CHEKED(intIndex) Then
                ' Items are matched by their exact display text, so a name in the settings file
                ' that matches no Case adds nothing to the file name.
                Select Case structFileNameUVED_ALL_173_19_1_SROK.ITEM_NAME(intIndex)
                    Case "Произвольный текст 1"
                        strFileName &= structFileNameUVED_ALL_173_19_1_SROK.FreeText1
                    Case "Текущая дата"
                        ' Values 0–7 pick a date formatter, all applied to the current time; any
                        ' other value adds no date at all.
                        Select Case structFileNameUVED_ALL_173_19_1_SROK.FORMAT_CURRENT_DATE
                            Case 0
                                strFileName &= FormatDateForYYYY_MM_DD(Now)
                            Case 1
                                strFileName &= FormatDateForDD_MM_YYYY(Now)
                            Case 2
                                strFileName &= FormatDateForYYYYMMDD(Now)
                            Case 3
                                strFileName &= FormatDateForDDMMYYYY(Now)
                            Case 4
                                strFileName &= FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5
                                strFileName &= FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6
                                strFileName &= FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7
                                strFileName &= FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select
                    Case "Произвольный текст 2"
                        strFileName &= structFileNameUVED_ALL_173_19_1_SROK.FreeText2
                    Case "ИНН Клиента Банка"
                        ' The row's INN cell comes first; the configured INN is used only when the
                        ' cell is blank, and when both are blank nothing is added.
                        If GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_173_19_1_SROK.INN.Trim.Length > 0 Then
                                strFileName &= structFileNameUVED_ALL_173_19_1_SROK.INN.Trim
                            End If
                        Else
                            strFileName &= GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
                        End If
                    Case "Произвольный текст 3"
                        strFileName &= structFileNameUVED_ALL_173_19_1_SROK.FreeText3
                    Case "Базовый идентификатор Клиента Банка"
                        ' Same fallback rule as INN, using the TELEX cell first and BASE_NUMBER
                        ' from the settings second.
                        If GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_173_19_1_SROK.BASE_NUMBER.Trim.Length > 0 Then
                                strFileName &= structFileNameUVED_ALL_173_19_1_SROK.BASE_NUMBER.Trim
                            End If
                        Else
                            strFileName &= GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
                        End If
                    Case "Краткое наименование Клиента Банка"
                        ' Short name fallback order: the NAMER_S cell, then the configured NAMER,
                        ' then the row's full NAMER cell. Whichever is chosen passes through
                        ' GetWriteFileName.
                        If GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_173_19_1_SROK.NAMER.Trim.Length > 0 Then
                                strFileName &= GetWriteFileName(structFileNameUVED_ALL_173_19_1_SROK.NAMER.Trim)
                            Else
                                strFileName &= GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim)
                            End If
                        Else
                            strFileName &= GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim)
                        End If
                    Case "Произвольный текст 4"
                        strFileName &= structFileNameUVED_ALL_173_19_1_SROK.FreeText4
                    Case "Произвольный текст 5"
                        strFileName &= structFileNameUVED_ALL_173_19_1_SROK.FreeText5
                    Case "Произвольный текст 6"
                        strFileName &= structFileNameUVED_ALL_173_19_1_SROK.FreeText6
                    Case "Произвольный текст 7"
                        strFileName &= structFileNameUVED_ALL_173_19_1_SROK.FreeText7
                    Case "E-mail Клиента Банка"
                        ' A non-blank E_MAIL cell goes through GetWriteFileName; the configured
                        ' fallback address is appended as trimmed text only.
                        If GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_173_19_1_SROK.E_MAIL.Trim.Length > 0 Then
                                strFileName &= structFileNameUVED_ALL_173_19_1_SROK.E_MAIL.Trim
                            End If
                        Else
                            strFileName &= GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim)
                        End If
                End Select
            End If
        Next

        ' Example with the default layout and INN cell "7701": the loop builds FreeText1 + date +
        ' "_" + "7701" + "_". That text, the current bank ID and the row's RESIDENT_ID are passed
        ' to VK.AddAccountNumber, and ".DOC" is appended to its result. RESIDENT_ID must convert
        ' to Integer, or CInt throws.
        strResult = VK.AddAccountNumber(BCCAS.Current.Bank.ID, CInt(GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").Value), strFileName) & ".DOC"

        Return strResult

    End Function

#End Region

#Region "PROCEDURES"


    ''' <summary>
    ''' Reloads the grid. The tuner, the selection-condition group and the extra-files group are
    ''' locked while it runs, then unlocked again. CheckUslOtbora must pass before FillGrid runs.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        GbTuner.Enabled = False
        GbUslOtbora.Enabled = False
        btnPreview.Enabled = False
        btnMake.Enabled = False
        GbDopFiles.Enabled = False
        ' The row count and the labels are reset before filtering, so a failed check leaves them
        ' empty rather than stale.
        GridDocCount = 0

        LbCount.Text = ""
        LbNAMER.Text = ""
        If CheckUslOtbora() Then
            ' The sender picks the FillGrid argument: btnSelect, also passed by btnClear, gives
            ' False; any other sender, such as btnShowJournal, gives True.
            If sender Is btnSelect Then
                FillGrid(False)
            Else
                FillGrid(True)
            End If
        End If
        ' btnPreview and btnMake are not re-enabled by this handler, only the three groups.
        GbTuner.Enabled = True
        GbUslOtbora.Enabled = True
        GbDopFiles.Enabled = True

    End Sub

    ''' <summary>
    ''' Resets every selection condition to its starting value and then reloads the grid as if
    ''' btnSelect had been pressed.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If

        ' SelectedIndex 0 assumes CmbStatusUved has at least one item; cmbResidents is checked
        ' first because it may be empty.
        CmbStatusUved.SelectedIndex = 0
        chk173_1_1.Checked = True
        chk173_1_2.Checked = True
        chk173_1_3_OSN.Checked = True
        chk173_1_3_PROC.Checked = True
        mskDays_S.Text = ""
        mskDays_PO.Text = ""

        btnSelect_Click(btnSelect, System.EventArgs.Empty)

    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Preview()
    End Sub

    Private Sub btnTunerTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerTemplate.Click
        TunerTemplate()
    End Sub

    ''' <summary>
    ''' Opens the folder dialog at the current template folder when that folder exists, and writes
    ''' the chosen folder back to TxtTemplatePath.
    ''' </summary>
    Private Sub BtnFolderTemplateBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderTemplateBrowser.Click

        Dim strDir As String = TxtTemplatePath.Text.Trim
        If strDir.Length > 0 Then
            If strDir.Substring(strDir.Length - 1, 1) = "\" Then
                strDir = strDir.Substring(0, strDir.Length - 1)
            End If
            Try
                ' Dir with vbDirectory returns a non-empty string when the path exists; any error
                ' is ignored and the dialog opens at its default location.
                If Dir(strDir, vbDirectory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strDir
                End If
            Catch ex As Exception
            End Try
        End If
        ' Setting Text fires TxtTemplatePath_TextChanged, which checks the new folder, stores it
        ' and seeds the template there.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtTemplatePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()

    End Sub

    Private Sub btnRestoreTemplate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRestoreTemplate.Click
        RestoreTemplate()
    End Sub

    Private Sub btnTunerFileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerFileName.Click

        Dim myFrmTunerUVED_ALL_173_19_1_SROK As New FrmTunerUVED_ALL_173_19_1_SROK()
        ' saveFlag_Update_OK is read through the type, not the instance, so it is cleared before
        ' the dialog opens and read after it closes. The file-name layout is reloaded only when
        ' the tuner set the flag.
        FrmTunerUVED_ALL_173_19_1_SROK.saveFlag_Update_OK = False
        myFrmTunerUVED_ALL_173_19_1_SROK.ShowDialog()
        myFrmTunerUVED_ALL_173_19_1_SROK.Dispose()
        If FrmTunerUVED_ALL_173_19_1_SROK.saveFlag_Update_OK Then
            ReadTunerFileName()
        End If

    End Sub

    ''' <summary>
    ''' Checks the template folder and makes it current: it stores the path, copies in the template
    ''' when absent, and only then enables the template buttons.
    ''' </summary>
    Private Sub TxtTemplatePath_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtTemplatePath.TextChanged

        ' Buttons and gPathTemplate are cleared first, so any early exit (blank text, missing
        ' folder, failed copy) leaves them disabled and empty.
        btnTunerTemplate.Enabled = False
        btnRestoreTemplate.Enabled = False
        gPathTemplate = ""
        ' While the box has focus the text may be a partial path, so the check waits for Validated.
        If sender IsNot Nothing AndAlso TxtTemplatePath.Focused Then Exit Sub
        If TxtTemplatePath.Text.Trim.Length > 0 Then
            If Directory.Exists(TxtTemplatePath.Text.Trim) = True Then
                Dim Err_Message As String = "Ошибка записи информации в файл " & vbCrLf & gBCCASSETFileName
                Try
                    ' If this call throws, an error naming gBCCASSETFileName is shown and
                    ' gPathTemplate stays empty.
                    VK.SetPath(False, "PathTemplate", TxtTemplatePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(Err_Message & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try
                gPathTemplate = TxtTemplatePath.Text.Trim
                If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
                    gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
                End If
                ' An existing template in the folder is kept as it is; only a missing one is
                ' copied from gAppBCCASPath.
                If Not File.Exists(gPathTemplate & "\" & "TEMPLATE_UVED_ALL_173_19_1_SROK_181I.DOC") Then
                    Try
                        FileCopy(gAppBCCASPath & "\" & "TEMPLATE_UVED_ALL_173_19_1_SROK_181I.DOC", gPathTemplate & "\" & "TEMPLATE_UVED_ALL_173_19_1_SROK_181I.DOC")
                    Catch ex As Exception
                        Beep()
                        MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & gAppBCCASPath & "\" & "TEMPLATE_UVED_ALL_173_19_1_SROK_181I.DOC" & vbCrLf &
                               "в каталог с шаблонами в файл " & vbCrLf & gPathTemplate & "\" & "TEMPLATE_UVED_ALL_173_19_1_SROK_181I.DOC" & vbCrLf &
                               ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Sub
                    End Try
                End If
                btnTunerTemplate.Enabled = True
                btnRestoreTemplate.Enabled = True
            End If
        End If

    End Sub

    Private Sub TxtTemplatePath_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles TxtTemplatePath.Validated
        ' Passing Nothing as sender skips the focus guard, so the full check runs once editing
        ' ends.
        TxtTemplatePath_TextChanged(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Keeps gPathLetters in step with TxtFilePath. Unlike the template box it has no focus guard,
    ''' so the check runs on every keystroke, and gPathLetters is set only while the text names an
    ''' existing folder.
    ''' </summary>
    Private Sub TxtFilePath_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtFilePath.TextChanged

        ' Cleared first so a blank or non-existent path leaves gPathLetters empty.
        gPathLetters = ""
        If TxtFilePath.Text.Trim.Length > 0 Then
            If Directory.Exists(TxtFilePath.Text.Trim) = True Then
                Dim Err_Message As String = "Ошибка записи информации в файл " & vbCrLf & gBCCASSETFileName
                Try
                    VK.SetPath(False, "PathLetters", TxtFilePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(Err_Message & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try
                gPathLetters = TxtFilePath.Text.Trim
            End If
        End If

    End Sub

    Private Sub btnShowJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowJournal.Click
        Dim frmLog As New FrmUVED_ALL_173_19_1_SROK_LOG()
        frmLog.ShowDialog()
        frmLog.Dispose()
        ' This handler's own sender is passed on, which is not btnSelect, so the reload after
        ' closing the journal uses FillGrid(True).
        btnSelect_Click(sender, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' On closing, the preview folder in strDirPreview is deleted recursively. Any error is ignored
    ''' so that it never blocks closing the form.
    ''' </summary>
    Private Sub FrmUVED_VAL_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If strDirPreview.Trim.Length > 0 Then
            Try
                If Directory.Exists(strDirPreview.Trim) = True Then
                    Directory.Delete(strDirPreview.Trim, True)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

#End Region

End Class

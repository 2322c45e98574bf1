' Builds the placeholder-to-value table for a notice template and manages the template file, the
' output folders and the file-name settings of this form. Placeholder values come from the
' selected grid row, the bank-wide values in Common and the form's text boxes, and are stored in
' aStructReplWord. The template folder handlers keep gPathTemplate in step with TxtTemplatePath,
' save the folder through SetPath and copy a default template into it when needed. TunerTemplate
' and RestoreTemplate rebuild the template file path from the text box themselves rather than
' reading gPathTemplate. ReadTunerFileName fills structFileNameUVED_ALL_VAL from the settings
' file, with a built-in default layout when no item is stored.
Imports System.IO


Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports BCCAS.Data

Partial Public Class FrmUVED_ALL_VAL
    Inherits System.Windows.Forms.Form

#Region "Определение объектов"

#End Region

#Region "Замена пар слов Find_Replace"
    ''' <summary>
    ''' Fills aStructReplWord with bracketed placeholder strings and their values for the grid row
    ''' at intRowIndex. The index must be a valid row of GridDoc, and each named column must exist,
    ''' or the Rows/Cells lookups throw.
    ''' </summary>
    Private Sub Set_Find_Replace_StuctArray(ByVal intRowIndex As Integer)

        Dim strNAMER As String = ""             'полное наименование банка-клиента
        Dim strNAMER_S As String = ""           'краткое наименование банка-клиента
        Dim strTELEX As String = ""             'базовый идентификатор банка-клиента
        Dim strINN As String = ""               'ИНН банка-клиента
        Dim strKPP As String = ""               'КПП банка-клиента
        Dim strPOST_ADRESS As String = ""       'почтовый адрес банка-клиента
        Dim strSERVICE_OFFICE As String = ""    'Обслуживающий офис Банка

        aStructReplWord = New StructReplWord(0) {}

        ' FormattedValue gives the text as the grid displays it, so the placeholders get the
        ' displayed form of each value, trimmed.
        strNAMER = GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString().Trim
        strNAMER_S = GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString().Trim
        strTELEX = GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString().Trim

        strINN = GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString().Trim
        strKPP = GridDoc.Rows(intRowIndex).Cells("KPP").FormattedValue.ToString().Trim
        strPOST_ADRESS = GridDoc.Rows(intRowIndex).Cells("POST_ADRESS").FormattedValue.ToString().Trim

        strSERVICE_OFFICE = GridDoc.Rows(intRowIndex).Cells("SERVICE_OFFICE").FormattedValue.ToString().Trim

        ' ReDim without Preserve discards any earlier contents, so the earlier allocations are
        ' replaced and only the size set by the second ReDim remains.
        ReDim aStructReplWord(0)                            'очищаем массив пар замен

        ReDim aStructReplWord(17)                           'установка новой размерности массива пар замен

        ' Each pair is a literal search text with its replacement. The bank-wide values come from
        ' Common and are trimmed here, while the client values were already trimmed when read from
        ' the grid.
        aStructReplWord(0).FindString = "[полное наименование банка]"
        aStructReplWord(0).ReplString = Common.gBankName.Trim                    'полное наименование банка

        aStructReplWord(1).FindString = "[краткое наименование банка]"
        aStructReplWord(1).ReplString = Common.gBankName_S.Trim                  'краткое наименование банка

        aStructReplWord(2).FindString = "[международное наименование банка]"
        aStructReplWord(2).ReplString = Common.gBankName_F.Trim                  'международное наименование банка

        aStructReplWord(3).FindString = "[обслуживающий офис банка]"
        aStructReplWord(3).ReplString = strSERVICE_OFFICE    'обслуживающий офис банка

        aStructReplWord(4).FindString = "[юридический адрес банка]"
        aStructReplWord(4).ReplString = Common.gBankAdres.Trim                   'юридический адрес банка

        aStructReplWord(5).FindString = "[почтовый адрес банка]"
        aStructReplWord(5).ReplString = Common.gBankPostAdres.Trim               'почтовый адрес банка

        aStructReplWord(6).FindString = "[полное наименование клиента]"
        aStructReplWord(6).ReplString = strNAMER             'полное наименование банка-клиента

        aStructReplWord(7).FindString = "[краткое наименование клиента]"
        aStructReplWord(7).ReplString = strNAMER_S           'краткое наименование банка-клиента

        aStructReplWord(8).FindString = "[базовый идентификатор клиента]"
        aStructReplWord(8).ReplString = strTELEX             'базовый идентификатор банка-клиента

        aStructReplWord(9).FindString = "[ИНН клиента]"
        aStructReplWord(9).ReplString = strINN               'ИНН банка-клиента

        aStructReplWord(10).FindString = "[КПП клиента]"
        aStructReplWord(10).ReplString = strKPP              'КПП банка-клиента

        aStructReplWord(11).FindString = "[почтовый адрес клиента]"
        aStructReplWord(11).ReplString = strPOST_ADRESS      'почтовый адрес банка-клиента

        ' The signer, position, creation date and phone entries are taken from the form's text
        ' boxes exactly as typed, apart from trimming, with no format check.
        aStructReplWord(12).FindString = "[ответственное лицо, сформировавшее уведомление]"
        aStructReplWord(12).ReplString = TxtFIO.Text.Trim

        aStructReplWord(13).FindString = "[должность ответственного лица, сформировавшего уведомление]"
        aStructReplWord(13).ReplString = TxtDOLGNOST.Text.Trim

        aStructReplWord(14).FindString = "[дата формирования уведомления]"
        aStructReplWord(14).ReplString = TxtDATE_MAKE.Text.Trim

        aStructReplWord(15).FindString = "[текущая дата]"
        ' The current date comes from Common.gBaseDate, not the system clock, and is formatted as
        ' two-digit day, two-digit month and four-digit year separated by dots.
        aStructReplWord(15).ReplString = Common.gBaseDate.ToString("dd.MM.yyyy")

        aStructReplWord(16).FindString = "[контактный телефон]"
        aStructReplWord(16).ReplString = txtTELEFON.Text.Trim

    End Sub
#End Region

#Region "Настройка шаблона"
    ''' <summary>
    ''' Opens the notice template in the chosen template folder through ShowByViewerFromReestr,
    ''' after checking that the file exists.
    ''' </summary>
    Private Sub TunerTemplate()
        'кнопка Настройка template

        Dim strFileTemplate As String = ""

        ' Overwrites the global gPathTemplate with the text box value, so this method also
        ' refreshes the shared path.
        gPathTemplate = TxtTemplatePath.Text.Trim()

        ' Strips one trailing backslash so that the file name appended next gets exactly one
        ' separator, e.g. "C:\T\" becomes "C:\T" and then "C:\T\TEMPLATE_UVED_ALL_VAL_181I.DOC".
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)

        strFileTemplate = gPathTemplate & "\TEMPLATE_UVED_ALL_VAL_181I.DOC"

        ' A missing file and an error during the check both end the method with a message, so the
        ' viewer is called only for a file that was found.
        Try
            If Not File.Exists(strFileTemplate) Then 'проверяем наличие файла Template
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbNewLine & strFileTemplate, vbOKOnly + vbExclamation, "Сообщение об ошибке")
                Return
            End If
        Catch exc As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbNewLine & strFileTemplate & vbNewLine & exc.ToString, vbOKOnly + vbExclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        ' The form's window handle is passed along with the path, so the viewer is tied to this
        ' window.
        ShowByViewerFromReestr(strFileTemplate, Me.Handle, False)  'открыть Template

    End Sub

    ''' <summary>
    ''' Opens the file-name settings dialog and reloads the settings only when that dialog reports a
    ''' save.
    ''' </summary>
    Private Sub btnTunerFileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerFileName.Click
        'кнопка Настройка Имени файла

        Dim frmTuner As New FrmTunerUVED_ALL_VAL

        ' The flag is shared on the dialog's type, so it is reset before showing; otherwise a True
        ' left by an earlier save would trigger a reload even after Cancel.
        FrmTunerUVED_ALL_VAL.saveFlag_Update_OK = False

        frmTuner.ShowDialog()
        frmTuner.Dispose()

        ' ReadTunerFileName's Boolean result is ignored here; on failure it has already shown its
        ' own message.
        If FrmTunerUVED_ALL_VAL.saveFlag_Update_OK Then ReadTunerFileName()

    End Sub

    Private Sub btnRestoreTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreTemplate.Click
        'кнопка Восстановить шаблон

        RestoreTemplate()

    End Sub

    ''' <summary>
    ''' Replaces the template in the chosen template folder with the backup copy kept in the
    ''' application folder, asking first when a template is already there.
    ''' </summary>
    Private Sub RestoreTemplate()
        'кнопка Восстановить шаблон

        Dim strFileTemplate As String = ""
        Dim strFileTemplateBak As String = ""

        ' The backup lives in gAppBCCASPath under the same base name with the .BAC extension, not
        ' in the template folder.
        strFileTemplateBak = gAppBCCASPath & "\TEMPLATE_UVED_ALL_VAL_181I.BAC"

        Try
            If Not File.Exists(strFileTemplateBak) Then 'проверяем наличие файла Template.BAK
                Beep()
                MsgBox("Не найден файл с резерной копией шаблона уведомления:" & vbNewLine & strFileTemplateBak, vbOKOnly + vbExclamation, "Сообщение об ошибке")
                Return
            End If
        Catch exc As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с резерной копией шаблона уведомления:" & vbNewLine & strFileTemplateBak & vbNewLine & exc.ToString, vbOKOnly + vbExclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        ' The target path is rebuilt from the text box, as in TunerTemplate, and also stored in
        ' gPathTemplate.
        gPathTemplate = TxtTemplatePath.Text.Trim()
        ' Same non-empty rule as in TunerTemplate.
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)

        strFileTemplate = gPathTemplate & "\TEMPLATE_UVED_ALL_VAL_181I.DOC"

        ' The confirmation is shown only if the target file exists; with no existing file the copy
        ' runs without asking. Errors from the existence check are ignored.
        Try
            If File.Exists(strFileTemplate) Then
                Beep()
                If MsgBox("Существующий шаблон уведомления:" & vbNewLine & strFileTemplate _
                          & vbNewLine & "будет заменён резерной копией шаблона уведомления:" & vbNewLine & strFileTemplateBak & vbNewLine & vbNewLine & "Выполнить замену ?", vbOKCancel + vbInformation, _
                          "Запрос на подтверждение выполнения операции") <> MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If
        Catch exc As Exception
        End Try

        ' Errors from the delete, such as a missing file, are ignored, so the copy is always
        ' attempted; if the old file could not be removed, any failure shows up in the copy step's
        ' message.
        Try
            Kill(strFileTemplate)    'удалить файл Template
        Catch exc As Exception
        End Try

        ' Only a failed copy stops the method before the success message.
        Try
            FileCopy(strFileTemplateBak, strFileTemplate)
        Catch exc As Exception
            Beep()
            MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & strFileTemplateBak & vbNewLine & _
                   "в файл " & vbNewLine & strFileTemplate & vbNewLine & exc.ToString, vbOKOnly + vbExclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        MsgBox("Шаблон уведомления восстановлен из резервной копии.", vbOKOnly + vbInformation, Me.Text)

    End Sub

    ''' <summary>
    ''' Opens a folder picker for the output folder of notice files, starting in the current folder
    ''' when it exists.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        ' выбор каталога для файлов уведомлений

        Dim MyPath As String = TxtFilePath.Text.Trim

        ' An empty box leaves the dialog's start folder unchanged.
        If MyPath.Length > 0 Then

            If MyPath.Substring(MyPath.Length - 1, 1) = "\" Then MyPath = MyPath.Substring(0, MyPath.Length - 1)

            Try
                ' Dir with vbDirectory returns a non-empty name only when the path exists, so only
                ' an existing folder is preselected; lookup errors are ignored and the dialog
                ' opens anyway.
                If Dir(MyPath, vbDirectory).Trim.Length <> 0 Then
                    'путь (срок) существует
                    Me.FolderBrowserDialog1.SelectedPath = MyPath
                End If
            Catch exc As Exception
            End Try

        End If

        ' Only OK writes the choice back; the TextChanged handler of TxtFilePath then checks and
        ' saves the new folder.
        If Me.FolderBrowserDialog1.ShowDialog = DialogResult.OK Then TxtFilePath.Text = Me.FolderBrowserDialog1.SelectedPath
        Me.FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Same flow as BtnFolderBrowser_Click, but for the template folder; the result goes to
    ''' TxtTemplatePath and so through its TextChanged handler.
    ''' </summary>
    Private Sub BtnFolderTemplateBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderTemplateBrowser.Click
        'выбор каталога с Template файлов

        Dim MyPath As String = TxtTemplatePath.Text.Trim

        If MyPath.Length > 0 Then

            If MyPath.Substring(MyPath.Length - 1, 1) = "\" Then MyPath = MyPath.Substring(0, MyPath.Length - 1)

            Try
                If Dir(MyPath, vbDirectory).Trim.Length <> 0 Then
                    'путь (срок) существует
                    Me.FolderBrowserDialog1.SelectedPath = MyPath
                End If
            Catch exc As Exception
            End Try

        End If

        If Me.FolderBrowserDialog1.ShowDialog = DialogResult.OK Then TxtTemplatePath.Text = Me.FolderBrowserDialog1.SelectedPath
        Me.FolderBrowserDialog1.Dispose()

    End Sub

#End Region

#Region "Поиск"
    ''' <summary>
    ''' Runs the search and fills the grid. While it runs, the settings and filter groups are locked
    ''' so that the criteria cannot change mid-search.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        'кнопка Поиск и очистка ранее настроенных критериев отбора

        Me.GbTuner.Enabled = False
        Me.GbUslOtbora.Enabled = False
        ' Preview and Make stay disabled when this method ends; it re-enables only the two groups.
        Me.btnPreview.Enabled = False
        Me.btnMake.Enabled = False

        ' The count and client labels are cleared before the search, so an invalid filter leaves
        ' them blank instead of showing the previous result.
        Me.GridDocCount = 0
        Me.LbCount.Text = ""
        Me.LbNAMER.Text = ""

        ' The grid is filled only when CheckUslOtbora accepts the criteria; otherwise the grid is
        ' left as it was and only the controls are unlocked.
        If CheckUslOtbora() Then

            ' The sender decides the FillGrid argument: the Search button, including the call from
            ' btnClear_Click, passes False, while any other caller, such as btnShowJournal_Click
            ' with its own button, passes True.
            If sender Is Me.btnSelect Then

                FillGrid(False) 'заполнение грида

            Else

                FillGrid(True)

            End If

        End If

        Me.GbTuner.Enabled = True
        Me.GbUslOtbora.Enabled = True

    End Sub

    ''' <summary>
    ''' Resets every filter to its default and then searches with the cleared criteria.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        'очистка ранее настроенных критериев отбора

        If Me.cmbResidents.Items.Count > 0 Then Me.cmbResidents.SelectedIndex = 0

        Me.txtD_REFER_BEG.Text = ""
        Me.txtD_REFER_END.Text = ""
        ' SelectedIndex 0 assumes CmbStatusUved holds at least one item; unlike cmbResidents, this
        ' line has no count check.
        Me.CmbStatusUved.SelectedIndex = 0
        Me.chkbBezPS.Checked = False
        Me.chkbBezKODOP.Checked = False

        ' Passing btnSelect as sender makes the search take the FillGrid(False) branch.
        btnSelect_Click(Me.btnSelect, System.EventArgs.Empty)

    End Sub

#End Region

#Region "Формирование уведомления"
    ''' <summary>
    ''' Checks the template folder text, saves it, makes sure the folder holds a template file and
    ''' only then enables the template buttons.
    ''' </summary>
    Private Sub TxtTemplatePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTemplatePath.TextChanged
        ' смена каталога Template

        Me.btnTunerTemplate.Enabled = False
        Me.btnRestoreTemplate.Enabled = False

        gPathTemplate = ""
        ' While the box has focus the text may be a partial path, so the check waits for Validated.
        If sender IsNot Nothing AndAlso TxtTemplatePath.Focused Then Exit Sub
        ' An empty or nonexistent folder keeps the buttons disabled with nothing saved.
        If TxtTemplatePath.Text.Trim.Length > 0 Then

            If System.IO.Directory.Exists(TxtTemplatePath.Text.Trim) Then

                Dim MsgError As String = "Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName

                Try
                    ' The folder is saved before the template check; if saving fails, the method
                    ' stops with the buttons still disabled.
                    SetPath(False, "PathTemplate", TxtTemplatePath.Text.Trim)

                Catch exc As Exception
                    Beep()
                    MsgBox(MsgError & vbNewLine & exc.ToString, vbOKOnly + vbExclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try

                gPathTemplate = TxtTemplatePath.Text.Trim
                ' One trailing backslash is removed before file names are appended, as in
                ' TunerTemplate.
                If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)

                ' A folder without a template gets the copy from gAppBCCASPath, so choosing a new
                ' folder gives the template buttons a file to work on. If the copy fails, the
                ' buttons stay disabled.
                If Not File.Exists(gPathTemplate & "\TEMPLATE_UVED_ALL_VAL_181I.DOC") Then
                    Try
                        FileCopy(gAppBCCASPath & "\TEMPLATE_UVED_ALL_VAL_181I.DOC", gPathTemplate & "\TEMPLATE_UVED_ALL_VAL_181I.DOC")
                    Catch exc As Exception
                        Beep()
                        MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & gAppBCCASPath & "\TEMPLATE_UVED_ALL_VAL_181I.DOC" & vbNewLine & _
                               "в каталог с шаблонами в файл " & vbNewLine & gPathTemplate & "\TEMPLATE_UVED_ALL_VAL_181I.DOC" & vbNewLine & exc.ToString, vbOKOnly + vbExclamation, "Сообщение об ошибке")
                        Exit Sub
                    End Try
                End If

                Me.btnTunerTemplate.Enabled = True
                Me.btnRestoreTemplate.Enabled = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs the template folder check once the box loses focus. It passes Nothing as sender, so the
    ''' focus test in the TextChanged handler does not skip the check.
    ''' </summary>
    Private Sub TxtTemplatePath_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles TxtTemplatePath.Validated
        TxtTemplatePath_TextChanged(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Saves the output folder for notice files and stores it in gPathLetters whenever the text
    ''' names an existing folder.
    ''' </summary>
    Private Sub TxtFilePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFilePath.TextChanged
        'смена каталога с файлами исполненных поручений

        gPathLetters = ""
        ' This handler has no focus guard: each edit that forms an existing folder path is saved
        ' at once, and any other text leaves gPathLetters empty.
        If TxtFilePath.Text.Trim.Length > 0 Then
            If System.IO.Directory.Exists(TxtFilePath.Text.Trim) Then
                Dim MsgError As String = "Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName

                Try
                    SetPath(False, "PathLetters", TxtFilePath.Text.Trim)

                Catch exc As Exception
                    Beep()
                    MsgBox(MsgError & vbNewLine & exc.ToString, vbOKOnly + vbExclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try

                gPathLetters = TxtFilePath.Text.Trim
            End If
        End If

    End Sub


    ''' <summary>
    ''' Shows the journal of created notices as a modal dialog and repeats the search after it
    ''' closes, so changes made in the journal appear in the grid.
    ''' </summary>
    Private Sub btnShowJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowJournal.Click
        'кнопка Журнал сформированных уведомлений

        Dim frmLog As New FrmUVED_ALL_VAL_LOG

        frmLog.ShowDialog()
        frmLog.Dispose()

        ' The journal button is passed on as sender, so btnSelect_Click takes the FillGrid(True)
        ' branch.
        Me.btnSelect_Click(sender, EventArgs.Empty)

    End Sub

#End Region

#Region "Закрытие потомка"
    ''' <summary>
    ''' Deletes the preview folder named by strDirPreview, with its contents, when the form closes.
    ''' </summary>
    Private Sub FrmUVED_VAL_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'удаление временного каталога предпросмотра

        If strDirPreview.Trim.Length > 0 Then
            Try
                If System.IO.Directory.Exists(strDirPreview.Trim) Then
                    ' The True argument deletes the folder recursively. Errors are swallowed so
                    ' that a locked file cannot stop the form from closing.
                    System.IO.Directory.Delete(strDirPreview.Trim, True)
                End If
            Catch exc As Exception

            End Try
        End If

    End Sub
#End Region

#Region "Настройки имени файла"

    ''' <summary>
    ''' Loads the file-name layout and its parts from the settings file into
    ''' structFileNameUVED_ALL_VAL. Returns False and shows a message if reading fails, and True
    ''' otherwise.
    ''' </summary>
    Private Function ReadTunerFileName() As Boolean
        ' чтение настроек имени файла

        Dim curITEM_NAME As Integer = 0
        Dim strValueItem As String = ""

        ReadTunerFileName = True

        ' The structure is reset first, so values from an earlier load never mix with the new
        ' ones.
        ReDim structFileNameUVED_ALL_VAL.ITEM_NAME(0)
        ReDim structFileNameUVED_ALL_VAL.ITEM_CHEKED(0)

        structFileNameUVED_ALL_VAL.FreeText1 = ""
        structFileNameUVED_ALL_VAL.FreeText2 = ""
        structFileNameUVED_ALL_VAL.FreeText3 = ""
        structFileNameUVED_ALL_VAL.FreeText4 = ""
        structFileNameUVED_ALL_VAL.FreeText5 = ""
        structFileNameUVED_ALL_VAL.FreeText6 = ""
        structFileNameUVED_ALL_VAL.FreeText7 = ""

        structFileNameUVED_ALL_VAL.FORMAT_CURRENT_DATE = 0

        structFileNameUVED_ALL_VAL.BASE_NUMBER = ""
        structFileNameUVED_ALL_VAL.INN = ""
        structFileNameUVED_ALL_VAL.NAMER = ""

        structFileNameUVED_ALL_VAL.E_MAIL = ""

        Try

            ' Item keys are numbered from 0 with no gaps; the first missing or empty name ends the
            ' list, and at most 101 items are read.
            For curITEM_NAME = 0 To 100

                strValueItem = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_VAL_ITEM_NAME" & curITEM_NAME.ToString.Trim, gBCCASSETFileName)
                If strValueItem.Trim.Length <= 0 Then Exit For
                ' Each stored item grows the array to one past its index, so the array always
                ' keeps one spare slot at the end; e.g. three items give UBound 3 with slots 0 to
                ' 2 filled.
                ReDim Preserve structFileNameUVED_ALL_VAL.ITEM_NAME(curITEM_NAME + 1)
                structFileNameUVED_ALL_VAL.ITEM_NAME(curITEM_NAME) = strValueItem.Trim

                strValueItem = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_VAL_ITEM_CHEKED" & curITEM_NAME.ToString.Trim, gBCCASSETFileName)
                ' A name whose checked key is missing also ends the list, after the name has
                ' already been stored.
                If strValueItem.Trim.Length <= 0 Then Exit For
                ReDim Preserve structFileNameUVED_ALL_VAL.ITEM_CHEKED(curITEM_NAME + 1)
                ' Only the exact text "1" counts as checked; any other stored text gives False.
                structFileNameUVED_ALL_VAL.ITEM_CHEKED(curITEM_NAME) = CBool(IIf(strValueItem.Trim = "1", True, False))

            Next

            ' The free texts, e-mail and the other single values are read as stored, without
            ' trimming. NAMER is the only one replaced just when non-empty, and it is trimmed.
            structFileNameUVED_ALL_VAL.FreeText1 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT1", gBCCASSETFileName)
            structFileNameUVED_ALL_VAL.FreeText2 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT2", gBCCASSETFileName)
            structFileNameUVED_ALL_VAL.FreeText3 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT3", gBCCASSETFileName)
            structFileNameUVED_ALL_VAL.FreeText4 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT4", gBCCASSETFileName)
            structFileNameUVED_ALL_VAL.FreeText5 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT5", gBCCASSETFileName)
            structFileNameUVED_ALL_VAL.FreeText6 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT6", gBCCASSETFileName)
            structFileNameUVED_ALL_VAL.FreeText7 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT7", gBCCASSETFileName)

            strValueItem = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_VAL_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            ' A non-numeric date format throws in Convert.ToInt32, which sends the method to the
            ' Catch with a False result.
            If strValueItem.Trim.Length > 0 Then structFileNameUVED_ALL_VAL.FORMAT_CURRENT_DATE = Convert.ToInt32(strValueItem.Trim)

            structFileNameUVED_ALL_VAL.BASE_NUMBER = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_VAL_BASE_NUMBER", gBCCASSETFileName)
            structFileNameUVED_ALL_VAL.INN = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_VAL_INN", gBCCASSETFileName)

            strValueItem = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_VAL_NAMER_TEXT", gBCCASSETFileName)
            If strValueItem.Trim.Length > 0 Then structFileNameUVED_ALL_VAL.NAMER = strValueItem.Trim

            structFileNameUVED_ALL_VAL.E_MAIL = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_VAL_E_MAIL", gBCCASSETFileName)

        Catch exc As Exception
            ' After an error, the structure keeps whatever was read before the failure, and the
            ' defaults below are not applied.
            ReadTunerFileName = False
            Common.MsgError("Ошибка при чтении настроек имени файла." & vbNewLine & exc.ToString, "Сообщение об ошибке")
            Exit Function
        End Try

        ' UBound 0 means no item name was stored, since the first found name would already grow
        ' the array to 1. Only then is the built-in layout loaded.
        If UBound(structFileNameUVED_ALL_VAL.ITEM_NAME) = 0 Then
            ' Thirteen slots are created and indices 0 to 11 are filled, keeping one spare slot at
            ' the end as in the read loop. The default name starts with free text 1, the current
            ' date in format 0, free text 2, the client's INN and free text 3; the other items are
            ' listed but unchecked.
            ReDim structFileNameUVED_ALL_VAL.ITEM_NAME(12)
            ReDim structFileNameUVED_ALL_VAL.ITEM_CHEKED(12)
            structFileNameUVED_ALL_VAL.ITEM_NAME(0) = "Произвольный текст 1"
            structFileNameUVED_ALL_VAL.ITEM_CHEKED(0) = True
            structFileNameUVED_ALL_VAL.FreeText1 = "УВЕДОМЛЕНИЕ_ПИВ_"

            structFileNameUVED_ALL_VAL.ITEM_NAME(1) = "Текущая дата"
            structFileNameUVED_ALL_VAL.ITEM_CHEKED(1) = True
            structFileNameUVED_ALL_VAL.FORMAT_CURRENT_DATE = 0
            structFileNameUVED_ALL_VAL.ITEM_NAME(2) = "Произвольный текст 2"
            structFileNameUVED_ALL_VAL.ITEM_CHEKED(2) = True
            structFileNameUVED_ALL_VAL.FreeText2 = "_"
            structFileNameUVED_ALL_VAL.ITEM_NAME(3) = "ИНН Клиента Банка"
            structFileNameUVED_ALL_VAL.ITEM_CHEKED(3) = True
            structFileNameUVED_ALL_VAL.ITEM_NAME(4) = "Произвольный текст 3"
            structFileNameUVED_ALL_VAL.ITEM_CHEKED(4) = True
            structFileNameUVED_ALL_VAL.FreeText3 = "_"
            structFileNameUVED_ALL_VAL.ITEM_NAME(5) = "Базовый идентификатор Клиента Банка"
            structFileNameUVED_ALL_VAL.ITEM_CHEKED(5) = False
            structFileNameUVED_ALL_VAL.ITEM_NAME(6) = "Краткое наименование Клиента Банка"
            structFileNameUVED_ALL_VAL.ITEM_CHEKED(6) = False
            structFileNameUVED_ALL_VAL.ITEM_NAME(7) = "Произвольный текст 4"
            structFileNameUVED_ALL_VAL.ITEM_CHEKED(7) = False
            structFileNameUVED_ALL_VAL.ITEM_NAME(8) = "Произвольный текст 5"
            structFileNameUVED_ALL_VAL.ITEM_CHEKED(8) = False
            structFileNameUVED_ALL_VAL.ITEM_NAME(9) = "Произвольный текст 6"
            structFileNameUVED_ALL_VAL.ITEM_CHEKED(9) = False
            structFileNameUVED_ALL_VAL.ITEM_NAME(10) = "Произвольный текст 7"
            structFileNameUVED_ALL_VAL.ITEM_CHEKED(10) = False
            structFileNameUVED_ALL_VAL.ITEM_NAME(11) = "E-mail Клиента Банка"
            structFileNameUVED_ALL_VAL.ITEM_CHEKED(11) = False
        End If

    End Function

#End Region

End Class

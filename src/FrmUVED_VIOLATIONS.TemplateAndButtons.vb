' Handles the form's template and folder settings and turns one selected grid row into replacement
' data for a document template. Set_Find_FillTable_StuctArray runs a stored procedure for the
' row's resident, year and month, together with the form's decade and type filters. It then fills
' aStructFillTableWord with ten placeholder strings, each paired with one value per returned row.
' When the template path changes it is saved through VK.SetPath, and a default
' TEMPLATE_UVED_VIOLATIONS_181I.DOC is copied into the folder if it is missing; only then are the
' edit and restore buttons enabled. The select, clear and journal buttons all lead into
' btnSelect_Click, and closing the form deletes the preview directory.
Imports System.IO
Imports BCCAS
Imports System.Drawing.Printing
Imports System.Web
Imports ClosedXML.Excel
Imports System.Runtime.InteropServices

Partial Public Class FrmUVED_VIOLATIONS
    Inherits System.Windows.Forms.Form

    ' Типы нарушений

    ' Значение параметра запроса: строка "NULL" передаётся как DBNull
    Private Function ToSqlParameterValue(ByVal value As String) As Object
        ' The match ignores surrounding spaces and case, so " Null " and "null" both become
        ' DBNull, and so does Nothing. Any other value is returned as given and is not trimmed.
        If value Is Nothing OrElse String.Equals(value.Trim, "NULL", StringComparison.OrdinalIgnoreCase) Then
            Return DBNull.Value
        End If
        Return value
    End Function

    ' Поиск и заполнение данных в процедуре Set_Find_FillTable_StuctArray
    Private Sub Set_Find_FillTable_StuctArray(ByVal intRowIndex As Integer)
        Dim index As Integer = 0
        Dim intSelectRowCount As Integer = 0
        Try
            Dim RESIDENT_ID As String = "NULL"
            Dim YEAR As String = "NULL"
            Dim MONTH As String = "NULL"
            Dim DECADE As String = "NULL"

            ' Выполнение процедуры поиска данных в БД.
            '---------------------------------------------------------------------------------------

            RESIDENT_ID = GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").FormattedValue.ToString.Trim
            YEAR = GridDoc.Rows(intRowIndex).Cells("YEAR").FormattedValue.ToString.Trim
            MONTH = GridDoc.Rows(intRowIndex).Cells("MONTH").FormattedValue.ToString.Trim
            ' SelectedIndex is zero-based and the decade is passed one-based: the first entry
            ' gives "1" and the third gives "3".
            DECADE = (cmbDecade.SelectedIndex + 1).ToString

            ' Поиск данных в БД по условиям отбора
            ' Выполним процедуру по очистке и заполнению 
            Dim command As New SqlClient.SqlDataAdapter("EXECUTE " + _
                                   "VIOLATIONS_SELECT_UVED_VIOLATIONS_LIST " + _
                                   " @BANK_ID          = @BANK_ID" + _
                                   ",  @RESIDENT_ID      = @RESIDENT_ID" + _
                                   ",  @YEAR             = @YEAR" + _
                                   ",  @MONTH            = @MONTH" + _
                                   ",  @DECADE           = @DECADE" + _
                                   ",  @PR_NOTREZ        = @PR_NOTREZ" + _
                                   ",  @TYPE_B           = @TYPE_B" + _
                                   ",  @TYPE_F           = @TYPE_F" + _
                                   ",  @TYPE_I           = @TYPE_I" + _
                                   ",  @TYPE_P           = @TYPE_P" + _
                                   ",  @TYPE_U           = @TYPE_U" + _
                                   ",  @UID              = @UID" + _
                                   ",  @REPORT_NAME      = @REPORT_NAME", _
                                   gConString)
            ' YEAR and MONTH skip ToSqlParameterValue, so an empty cell is sent as an empty string
            ' and not as DBNull. The decade, resident and type filters are sent as DBNull when
            ' they hold "NULL".
            command.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            command.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", ToSqlParameterValue(RESIDENT_ID))
            command.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(YEAR))
            command.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(MONTH))
            command.SelectCommand.Parameters.AddWithValue("@DECADE", ToSqlParameterValue(DECADE))
            command.SelectCommand.Parameters.AddWithValue("@PR_NOTREZ", ToSqlParameterValue(PR_NOTREZ))
            command.SelectCommand.Parameters.AddWithValue("@TYPE_B", ToSqlParameterValue(TYPE_B))
            command.SelectCommand.Parameters.AddWithValue("@TYPE_F", ToSqlParameterValue(TYPE_F))
            command.SelectCommand.Parameters.AddWithValue("@TYPE_I", ToSqlParameterValue(TYPE_I))
            command.SelectCommand.Parameters.AddWithValue("@TYPE_P", ToSqlParameterValue(TYPE_P))
            command.SelectCommand.Parameters.AddWithValue("@TYPE_U", ToSqlParameterValue(TYPE_U))
            command.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            ' A blank report name is sent as DBNull; otherwise it is trimmed and upper-cased, so "
            ' abc " is sent as "ABC".
            command.SelectCommand.Parameters.AddWithValue("@REPORT_NAME", IIf(NameReport.Trim.Length = 0, DBNull.Value, NameReport.Trim.ToUpper))

            ' Clearing first keeps rows from an earlier selection out of the count and out of the
            ' arrays built below.
            DS_VIOLATIONS.Clear()
            command.SelectCommand.CommandTimeout = gCommandTimeout
            command.Fill(DS_VIOLATIONS, "UVED_VIOLATIONS")
            intSelectRowCount = DS_VIOLATIONS.Tables(0).Rows.Count

            ' On an empty result the method returns before touching aStructFillTableWord, so the
            ' arrays keep whatever they held before. The Finally block still closes the
            ' connection.
            If intSelectRowCount <= 0 Then
                Beep()
                MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If


            ' Формирование массива типов замены элементов 
            ReDim aStructFillTableWord(10)

            ' aStructFillTableWord.FindString      - строка шаблона для поиска и замены на элемент массива FillString
            ' aStructFillTableWord.FillString      - массив значений для замены
            aStructFillTableWord(0).FindString = "[дата нарушения]"
            aStructFillTableWord(1).FindString = "[код валюты]"
            aStructFillTableWord(2).FindString = "[сумма валютной операции]"
            aStructFillTableWord(3).FindString = "[номер акта]"
            aStructFillTableWord(4).FindString = "[дата акта]"
            aStructFillTableWord(5).FindString = "[пункт акта]"
            aStructFillTableWord(6).FindString = "[номер УК]"
            aStructFillTableWord(7).FindString = "[дата УК]"
            aStructFillTableWord(8).FindString = "[номер договора]"
            aStructFillTableWord(9).FindString = "[дата договора]"

            ' Each FillString array is sized to the row count plus one. With 3 rows the arrays get
            ' indexes 0 to 3, and the loop below fills 0 to 2, keeping value index equal to
            ' DataTable row index.
            For index = 0 To 9
                ReDim Preserve aStructFillTableWord(index).FillString(intSelectRowCount)
            Next

            For index = 0 To intSelectRowCount - 1
                ' ***************** 1. Дата нарушения  ********************
                If IsDBNull(DS_VIOLATIONS.Tables(0).Rows(index).Item("DATE_VIOLATION")) Then
                    aStructFillTableWord(0).FillString(index) = ""
                Else
                    aStructFillTableWord(0).FillString(index) = FormatDateForDDdotMMdotYYYY(CType(DS_VIOLATIONS.Tables(0).Rows(index).Item("DATE_VIOLATION"), Date))
                End If
                ' ***************** Код валюты *****************************
                aStructFillTableWord(1).FillString(index) = DS_VIOLATIONS.Tables(0).Rows(index).Item("KOD_VAL").ToString

                ' ***************** Сумма валютной операции ****************
                If IsDBNull(DS_VIOLATIONS.Tables(0).Rows(index).Item("SUM_VIOLATION")) Then
                    aStructFillTableWord(2).FillString(index) = ""
                Else
                    ' A zero amount is written as the fixed text "БС" instead of "0.00". Any other
                    ' amount is formatted with two decimals and group separators from the current
                    ' culture, so 1234.5 becomes 1,234.50 under an invariant-style culture.
                    If DS_VIOLATIONS.Tables(0).Rows(index).Item("SUM_VIOLATION") = 0 Then
                        aStructFillTableWord(2).FillString(index) = "БС"
                    Else
                        aStructFillTableWord(2).FillString(index) = CType(DS_VIOLATIONS.Tables(0).Rows(index).Item("SUM_VIOLATION"), Decimal).ToString("N2")
                    End If
                End If

                ' **************** 3. Номер Акта ******************** 
                aStructFillTableWord(3).FillString(index) = DS_VIOLATIONS.Tables(0).Rows(index).Item("N_ACCEPT_AKT").ToString

                ' **************** 4. Дата Акта ******************** 
                If IsDBNull(DS_VIOLATIONS.Tables(0).Rows(index).Item("D_ACCEPT_AKT")) Then
                    aStructFillTableWord(4).FillString(index) = ""
                Else
                    aStructFillTableWord(4).FillString(index) = FormatDateForDDdotMMdotYYYY(CType(DS_VIOLATIONS.Tables(0).Rows(index).Item("D_ACCEPT_AKT"), Date))
                End If

                ' **************** 4. Номер пункта акта ******************** 
                aStructFillTableWord(5).FillString(index) = DS_VIOLATIONS.Tables(0).Rows(index).Item("N_PUNKT").ToString

                ' ***************** 5. Номер УК **************************************
                aStructFillTableWord(6).FillString(index) = DS_VIOLATIONS.Tables(0).Rows(index).Item("N_PS").ToString
                ' ***************** 6. Дата УК ***************************************

                If IsDBNull(DS_VIOLATIONS.Tables(0).Rows(index).Item("D_PS")) Then
                    aStructFillTableWord(7).FillString(index) = ""
                Else
                    aStructFillTableWord(7).FillString(index) = FormatDateForDDdotMMdotYYYY(CType(DS_VIOLATIONS.Tables(0).Rows(index).Item("D_PS"), Date))
                End If

                ' ******************* Номер договора ********************
                aStructFillTableWord(8).FillString(index) = DS_VIOLATIONS.Tables(0).Rows(index).Item("N_KONTR").ToString
                ' ******************* Дата договора ********************
                If IsDBNull(DS_VIOLATIONS.Tables(0).Rows(index).Item("D_KONTR")) Then
                    aStructFillTableWord(9).FillString(index) = ""
                Else
                    aStructFillTableWord(9).FillString(index) = FormatDateForDDdotMMdotYYYY(CDate(CType(DS_VIOLATIONS.Tables(0).Rows(index).Item("D_KONTR"), Date)))
                End If
            Next
            Exit Try
        Catch ex As Exception
            ' Any failure while querying or filling is shown with the full exception text, and the
            ' arrays may be left partly filled.
            MsgError("Ошибка при формировании уведомления." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' Runs on every exit path, including the early Exit Sub on an empty result.
            gConString.Close()
        End Try
    End Sub

    Private Sub TunerTemplate()
        Dim strTemplateFileName As String = ""

        ' The template buttons are enabled only after TxtTemplatePath_TextChanged has found the
        ' folder, so the path here is expected to be non-empty.
        gPathTemplate = TxtTemplatePath.Text

        ' One trailing backslash is removed so that adding "\" and the file name gives a single
        ' separator. For example, "C:\T\" becomes "C:\T\TEMPLATE_UVED_VIOLATIONS_181I.DOC".
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If

        strTemplateFileName = gPathTemplate + "\" + "TEMPLATE_UVED_VIOLATIONS_181I.DOC"
        Try
            If Not System.IO.File.Exists(strTemplateFileName) Then
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" + vbCrLf + _
                        strTemplateFileName, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" + vbCrLf + _
                    strTemplateFileName + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        ' The form's window handle is passed with the file, which has just been confirmed to
        ' exist.
        VK.ShowByViewerFromReestr(strTemplateFileName, Me.Handle, False)

    End Sub

    Private Sub RestoreTemplate()
        Dim strTemplateFileName As String = ""
        Dim strBACFileName As String = ""


        ' The backup is looked up in gAppBCCASPath, not in the template folder, and is checked
        ' before the target path is built. A missing backup stops the restore before anything is
        ' deleted.
        strBACFileName = gAppBCCASPath + "\" + "TEMPLATE_UVED_VIOLATIONS_181I.BAC"

        Try
            If Not System.IO.File.Exists(strBACFileName) Then
                Beep()
                MsgBox("Не найден файл с резерной копией шаблона уведомления:" + vbCrLf + _
                        strBACFileName, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с резерной копией шаблона уведомления:" + vbCrLf + _
                    strBACFileName + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        gPathTemplate = TxtTemplatePath.Text.Trim
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If

        strTemplateFileName = gPathTemplate + "\" + "TEMPLATE_UVED_VIOLATIONS_181I.DOC"

        ' Confirmation is asked only when a template already exists. If no template is there, the
        ' restore goes ahead without a prompt.
        Try
            If System.IO.File.Exists(strTemplateFileName) Then
                Beep()
                If MsgBox("Существующий шаблон уведомления:" + vbCrLf + _
                        strTemplateFileName + vbCrLf + _
                        "будет заменён резерной копией шаблона уведомления:" + vbCrLf + _
                        strBACFileName + vbCrLf + vbCrLf + _
                        "Выполнить замену ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Запрос на подтверждение выполнения операции") <> MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try

        Try
            ' Errors from deleting are ignored, so a missing target file does not stop the copy
            ' that follows.
            Kill(strTemplateFileName)
        Catch ex As Exception
        End Try

        Try
            ' A failed copy leaves the folder without a template if the delete above succeeded.
            FileCopy(strBACFileName, strTemplateFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при копировании файла шаблона " + vbCrLf + _
                    strBACFileName + vbCrLf + _
                    "в файл " + vbCrLf + _
                    strTemplateFileName + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        MsgBox("Шаблон уведомления восстановлен из резервной копии.", MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFolderBrowser.Click
        Dim dirname As String
        dirname = TxtFilePath.Text.Trim
        ' A blank box opens the dialog at its current SelectedPath. A path is preset only when Dir
        ' finds it as a directory, and a lookup error simply skips the preset.
        If dirname.Length > 0 Then
            If dirname.Substring(dirname.Length - 1, 1) = "\" Then
                dirname = dirname.Substring(0, dirname.Length - 1)
            End If
            Try
                If Dir(dirname, vbDirectory).Trim.Length <> 0 Then
                    Me.FolderBrowserDialog1.SelectedPath = dirname
                End If
            Catch ex As Exception
            End Try
        End If
        ' The text box is changed only on OK. Setting it raises TxtFilePath_TextChanged, which
        ' saves the path.
        If (Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK) Then
            TxtFilePath.Text = Me.FolderBrowserDialog1.SelectedPath
        End If
        Me.FolderBrowserDialog1.Dispose()
    End Sub


    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelect.Click
        ' Both groups are disabled while the grid loads so the filters cannot change mid-query.
        ' Every return path turns them back on.
        Me.GbTuner.Enabled = False
        Me.GbUslOtbora.Enabled = False

        ' Preview and make stay disabled after this method; nothing here turns them back on.
        btnPreview.Enabled = False
        btnMake.Enabled = False

        GridDocCount = 0
        LbCount.Text = ""
        LbNAMER.Text = ""

        ' Проверка обязательных реквизитов
        If Not CheckUslOtbora() Then
            Me.GbTuner.Enabled = True       ' Группа доступна
            Me.GbUslOtbora.Enabled = True   ' Группа доступна
            Exit Sub
        End If

        ' The flag comes from who triggered the call. btnSelect and btnClear_Click pass btnSelect
        ' and get FillGrid(False), while btnShowJournal_Click passes its own button and gets
        ' FillGrid(True).
        If sender Is btnSelect Then
            FillGrid(False)
        Else
            FillGrid(True)
        End If

        Me.GbTuner.Enabled = True       ' Группа доступна
        Me.GbUslOtbora.Enabled = True   ' Группа доступна
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        ' Setting SelectedIndex to 0 on an empty list would throw, so the resident list is reset
        ' only when it has items.
        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If
        Me.CmbStatusUved.SelectedIndex = 0
        ' gBaseDate.Month - 1 turns months 1 to 12 into indexes 0 to 11, so March gives 2. The
        ' year is set to the last entry, the base date's year, as in Load.
        Me.cmbMonth.SelectedIndex = gBaseDate.Month - 1
        Me.cmbYear.SelectedIndex = cmbYear.Items.Count - 1
        ' After the filters are reset the grid is reloaded as if Select had been pressed.
        btnSelect_Click(btnSelect, System.EventArgs.Empty)
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Preview()
    End Sub

    Private Sub btnTunerTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerTemplate.Click
        TunerTemplate()
    End Sub
    Private Sub BtnFolderTemplateBrowser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderTemplateBrowser.Click
        Dim dirname As String
        dirname = TxtTemplatePath.Text.Trim
        ' This works like BtnFolderBrowser_Click but for the template box. Its TextChanged handler
        ' waits for Validated while the box has focus, and only then checks the folder and saves
        ' it.
        If dirname.Length > 0 Then
            If dirname.Substring(dirname.Length - 1, 1) = "\" Then
                dirname = dirname.Substring(0, dirname.Length - 1)
            End If
            Try
                If Dir(dirname, vbDirectory).Trim.Length <> 0 Then
                    Me.FolderBrowserDialog1.SelectedPath = dirname
                End If
            Catch ex As Exception
            End Try
        End If
        If (Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK) Then
            TxtTemplatePath.Text = Me.FolderBrowserDialog1.SelectedPath
        End If
        Me.FolderBrowserDialog1.Dispose()
    End Sub
    Private Sub btnRestoreTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreTemplate.Click
        RestoreTemplate()
    End Sub

    Private Sub btnTunerFileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerFileName.Click
        Dim FrmTuner As New FrmTunerUVED_VIOLATIONS

        ' The shared flag is reset before the dialog opens, so a save from an earlier session
        ' cannot trigger a reload after a cancel.
        FrmTunerUVED_VIOLATIONS.saveFlag_Update_OK = False

        FrmTuner.ShowDialog()
        If FrmTunerUVED_VIOLATIONS.saveFlag_Update_OK Then

            ' Чтение новых параметров ярлыка
            ReadTunerFileName()
        End If
    End Sub

    Private Sub TxtTemplatePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTemplatePath.TextChanged
        Dim strSPUTTemplate_InfoFile As String
        Dim strDirectoryName As String

        ' The buttons are turned off and gPathTemplate is cleared first, so every early exit below
        ' leaves them off and the path empty.
        Me.btnTunerTemplate.Enabled = False
        Me.btnRestoreTemplate.Enabled = False
        gPathTemplate = ""
        ' While the box has focus the text may be a partial path, so the check waits for Validated.
        If sender IsNot Nothing AndAlso TxtTemplatePath.Focused Then Exit Sub

        If TxtTemplatePath.Text.Trim.Length > 0 Then

            ' A path that is not an existing directory leaves the buttons disabled without any
            ' message.
            If Directory.Exists(TxtTemplatePath.Text.Trim) Then
                strSPUTTemplate_InfoFile = "Ошибка записи информации в файл " + vbCrLf + gBCCASSETFileName
                Try
                    ' The path is stored under the key "PathTemplate"; if storing fails, the
                    ' message names gBCCASSETFileName and the buttons stay off.
                    VK.SetPath(False, "PathTemplate", TxtTemplatePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(strSPUTTemplate_InfoFile + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try

                gPathTemplate = TxtTemplatePath.Text.Trim
                If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
                    gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
                End If

                ' Проверка наличия файла DOC по пути gPathTemplate
                strDirectoryName = gPathTemplate + "\" + "TEMPLATE_UVED_VIOLATIONS_181I.DOC"
                ' If the folder has no template, the copy kept in gAppBCCASPath is placed there.
                ' This ensures TunerTemplate finds a file whenever its button is enabled.
                If Not System.IO.File.Exists(strDirectoryName) Then
                    Try
                        FileCopy(gAppBCCASPath + "\" + "TEMPLATE_UVED_VIOLATIONS_181I.DOC", gPathTemplate + "\" + "TEMPLATE_UVED_VIOLATIONS_181I.DOC")
                    Catch ex As Exception
                        Beep()
                        MsgBox("Ошибка при копировании файла шаблона " + vbCrLf + _
                                gAppBCCASPath + "\" + "TEMPLATE_UVED_VIOLATIONS_181I.DOC" + vbCrLf + _
                                "в каталог с шаблонами в файл " + vbCrLf + _
                                gPathTemplate + "\" + "TEMPLATE_UVED_VIOLATIONS_181I.DOC" + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        ' A failed copy leaves gPathTemplate set but both buttons disabled.
                        Exit Sub
                    End Try
                End If

                Me.btnTunerTemplate.Enabled = True
                Me.btnRestoreTemplate.Enabled = True

            End If
        End If
    End Sub

    Private Sub TxtTemplatePath_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTemplatePath.Validated
        ' Passing Nothing as sender bypasses the focus check, so the path is checked and saved
        ' once the user leaves the box.
        TxtTemplatePath_TextChanged(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' There is no focus check here, so each keystroke that forms an existing directory path is
    ''' saved under "PathLetters".
    ''' </summary>
    Private Sub TxtFilePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFilePath.TextChanged
        Dim strSPUTLetter_InfoFile As String

        ' gPathLetters stays empty unless the text names an existing directory and was stored
        ' without error.
        gPathLetters = ""

        If TxtFilePath.Text.Trim.Length > 0 Then
            If Directory.Exists(TxtFilePath.Text.Trim) Then

                strSPUTLetter_InfoFile = "Ошибка записи информации в файл " + vbCrLf + gBCCASSETFileName
                Try
                    VK.SetPath(False, "PathLetters", TxtFilePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(strSPUTLetter_InfoFile + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try

                gPathLetters = TxtFilePath.Text.Trim
            End If
        End If
    End Sub

    Private Sub btnShowJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowJournal.Click
        Dim frmJournal As New FrmUVED_VIOLATIONS_LOG

        frmJournal.ShowDialog()
        ' Обновление
        btnSelect_Click(sender, System.EventArgs.Empty)
    End Sub

    Private Sub FrmUVED_VIOLATIONS_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The preview directory is deleted with all of its contents. Errors are ignored so a
        ' locked file cannot block closing the form.
        If Me.strDirPreview.Trim.Length > 0 Then
            Try
                If IO.Directory.Exists(Me.strDirPreview.Trim) Then
                    IO.Directory.Delete(Me.strDirPreview.Trim, True)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class

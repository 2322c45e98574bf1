' Looks up contract balance rows for the letter table and manages the letter template and output
' folders, with the button and text-box handlers that drive them. Set_Find_FillTable_StuctArray
' runs PS_SELECT_UVED_SALDO_LIST_PS with filter values read from the form and turns each result
' row into strings in aStructFillTableWord. Each entry there pairs a bracketed placeholder with
' one value per row. The template path box is checked once focus leaves it; when it names an
' existing folder, the path is saved through SetPath and the template is copied in if absent. Only
' then do TunerTemplate, which opens the template, and RestoreTemplate, which overwrites it from
' the .BAC backup, become available. gPathTemplate, gPathLetters and DS_PS_SALDO are shared with
' the rest of the form, and strDirPreview is deleted when the form closes.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.SqlTypes
Imports BCCAS
Imports BCCAS.Data

Partial Public Class FrmUVED_SALDO
    Inherits System.Windows.Forms.Form

    '========================================================

    '========================================================

    Private Sub Set_Find_FillTable_StuctArray(ByVal intRowIndex As Integer)
        Dim i As Integer = 0
        Dim tRowsCount As Integer = 0

        Dim strRESIDENT_ID As String = ""
        Dim strPS_TYPE As String = ""
        Dim dtD_CALC As Date
        Dim strSALDO As String = "NULL"

        Try
            ' The resident comes from the grid row at intRowIndex; an empty cell becomes an empty
            ' string, which is later sent as NULL.
            strRESIDENT_ID = GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").FormattedValue.ToString.Trim
            ' Index 0 of the contract combo means no filter; otherwise only the first character of
            ' its text is passed, so a text starting with "A" sends "A".
            If cmbKodContract.SelectedIndex > 0 Then
                strPS_TYPE = Mid$(cmbKodContract.Text, 1, 1)
            End If
            ' An empty date box falls back to today's date; text that CDate cannot parse throws
            ' and ends in the Catch below, so no query runs.
            If txtD_CALC.Text.Trim.Length > 0 Then
                dtD_CALC = CDate(txtD_CALC.Text.Trim)
            Else
                dtD_CALC = Now.Date
            End If
            ' The radio buttons map to @SALDO codes as All to 0, Null to 1, NotNull to 4 and Plus
            ' to 2, with any other state giving 3; because the Else catches everything, the
            ' initial "NULL" is always replaced.
            If rbtnAll.Checked Then
                strSALDO = "0"
            ElseIf rbtnNull.Checked Then
                strSALDO = "1"
            ElseIf rbtnNotNull.Checked Then
                strSALDO = "4"
            ElseIf rbtnPlus.Checked Then
                strSALDO = "2"
            Else
                strSALDO = "3"
            End If

            ' Resident, contract type, date and report name go in as command parameters, while the
            ' bank, saldo code, resident and type flags and the user UID are written directly into
            ' the EXECUTE text.
            Dim da As New SqlDataAdapter("EXECUTE PS_SELECT_UVED_SALDO_LIST_PS " _
                                         & " @BANK_ID          = " & gBANK_ID.ToString _
                                         & ",  @RESIDENT_ID      = @RESIDENT_ID_VALUE" _
                                         & ",  @PS_TYPE          = @PS_TYPE_VALUE" _
                                         & ",  @D_CALC           = @D_CALC_VALUE" _
                                         & ",  @SALDO            = " & strSALDO _
                                         & ",  @PR_REZ           = " & PR_REZ _
                                         & ",  @PR_NOTREZ        = " & PR_NOTREZ _
                                         & ",  @TYPE_B           = " & TYPE_B _
                                         & ",  @TYPE_F           = " & TYPE_F _
                                         & ",  @TYPE_I           = " & TYPE_I _
                                         & ",  @TYPE_P           = " & TYPE_P _
                                         & ",  @TYPE_U           = " & TYPE_U _
                                         & ",  @UID              = " & BCCAS.Current.User.UID.ToString _
                                         & ",  @REPORT_NAME      = @REPORT_NAME_VALUE" _
                                         , gConString)
            ' An empty string is swapped for DBNull so the procedure receives NULL instead of an
            ' empty value.
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID_VALUE", IIf(strRESIDENT_ID.Length = 0, DBNull.Value, strRESIDENT_ID))
            da.SelectCommand.Parameters.AddWithValue("@PS_TYPE_VALUE", IIf(strPS_TYPE.Length = 0, DBNull.Value, strPS_TYPE))
            da.SelectCommand.Parameters.AddWithValue("@D_CALC_VALUE", dtD_CALC)
            ' The report name is trimmed and upper-cased; a blank name is sent as NULL.
            da.SelectCommand.Parameters.AddWithValue("@REPORT_NAME_VALUE", IIf(NameReport.Trim.Length = 0, DBNull.Value, NameReport.Trim.ToUpper))

            ' Clearing first keeps rows from an earlier search from mixing with this one in
            ' PS_UVED_SALDO.
            DS_PS_SALDO.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_PS_SALDO, "PS_UVED_SALDO")

            ' The row count is read from Tables(0), which assumes PS_UVED_SALDO is the first table
            ' in DS_PS_SALDO.
            tRowsCount = DS_PS_SALDO.Tables(0).Rows.Count
            ' When nothing matches, the user is told and the method leaves, so
            ' aStructFillTableWord keeps whatever an earlier call put in it.
            If tRowsCount <= 0 Then
                Beep()
                MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ' Entries 0 to 13 each pair a FindString placeholder with a FillString array whose
            ' index matches the result row index.
            ReDim aStructFillTableWord(14)

            aStructFillTableWord(0).FindString = "[номер УК]"
            aStructFillTableWord(1).FindString = "[номер контракта]"
            aStructFillTableWord(2).FindString = "[дата контракта]"
            aStructFillTableWord(3).FindString = "[код валюты]"
            aStructFillTableWord(4).FindString = "[сумма контракта]"
            aStructFillTableWord(5).FindString = "[дата завершения исполнения обязательств]"
            aStructFillTableWord(6).FindString = "[сумма зачислений]"
            aStructFillTableWord(7).FindString = "[сумма списаний]"
            aStructFillTableWord(8).FindString = "[сумма по ПД со знаком плюс]"
            aStructFillTableWord(9).FindString = "[сумма по ПД со знаком минус]"
            aStructFillTableWord(10).FindString = "[сальдо]"
            aStructFillTableWord(11).FindString = "[наименование основного Иностранного контрагента]"
            aStructFillTableWord(12).FindString = "[код страны основного Иностранного контрагента]"
            aStructFillTableWord(13).FindString = "[наименование страны основного Иностранного контрагента]"

            ' Each FillString is sized from tRowsCount so that indices 0 to tRowsCount-1, used by
            ' the loop below, are all present.
            For i = 0 To 13
                ReDim Preserve aStructFillTableWord(i).FillString(tRowsCount)
            Next

            For i = 0 To tRowsCount - 1

                ' N_PS and KVALK are converted without a null test; DBNull.ToString returns an
                ' empty string, so a null gives the same blank as the checked fields.
                aStructFillTableWord(0).FillString(i) = DS_PS_SALDO.Tables(0).Rows(i).Item("N_PS").ToString
                If IsDBNull(DS_PS_SALDO.Tables(0).Rows(i).Item("N_KONTR")) Then
                    aStructFillTableWord(1).FillString(i) = ""
                Else
                    aStructFillTableWord(1).FillString(i) = DS_PS_SALDO.Tables(0).Rows(i).Item("N_KONTR").ToString
                End If

                If IsDBNull(DS_PS_SALDO.Tables(0).Rows(i).Item("D_KONTR")) Then
                    aStructFillTableWord(2).FillString(i) = ""
                Else
                    ' Dates go through FormatDateForDDdotMMdotYYYY, and a null date is left blank.
                    aStructFillTableWord(2).FillString(i) = FormatDateForDDdotMMdotYYYY(DS_PS_SALDO.Tables(0).Rows(i).Item("D_KONTR"))
                End If

                aStructFillTableWord(3).FillString(i) = DS_PS_SALDO.Tables(0).Rows(i).Item("KVALK").ToString

                ' The contract sum has three cases: null is blank, exactly 0 becomes the literal
                ' "БС", and anything else is formatted with N2 under the current culture, so
                ' 1234.5 gets two decimals and group separators.
                If IsDBNull(DS_PS_SALDO.Tables(0).Rows(i).Item("SUMK")) Then
                    aStructFillTableWord(4).FillString(i) = ""
                ElseIf DS_PS_SALDO.Tables(0).Rows(i).Item("SUMK") = 0 Then
                    aStructFillTableWord(4).FillString(i) = "БС"
                Else
                    aStructFillTableWord(4).FillString(i) = CDec(DS_PS_SALDO.Tables(0).Rows(i).Item("SUMK")).ToString("N2")
                End If

                If IsDBNull(DS_PS_SALDO.Tables(0).Rows(i).Item("D_END")) Then
                    aStructFillTableWord(5).FillString(i) = ""
                Else
                    aStructFillTableWord(5).FillString(i) = FormatDateForDDdotMMdotYYYY(DS_PS_SALDO.Tables(0).Rows(i).Item("D_END"))
                End If

                ' For the turnover, confirmation and saldo amounts in entries 6 to 10, unlike the
                ' contract sum, a null counts as zero and is shown as 0 formatted with N2.
                If IsDBNull(DS_PS_SALDO.Tables(0).Rows(i).Item("SUM_ZACH")) Then
                    aStructFillTableWord(6).FillString(i) = CDec(0).ToString("N2")
                Else
                    aStructFillTableWord(6).FillString(i) = CDec(DS_PS_SALDO.Tables(0).Rows(i).Item("SUM_ZACH")).ToString("N2")
                End If

                If IsDBNull(DS_PS_SALDO.Tables(0).Rows(i).Item("SUM_SPIS")) Then
                    aStructFillTableWord(7).FillString(i) = CDec(0).ToString("N2")
                Else
                    aStructFillTableWord(7).FillString(i) = CDec(DS_PS_SALDO.Tables(0).Rows(i).Item("SUM_SPIS")).ToString("N2")
                End If

                If IsDBNull(DS_PS_SALDO.Tables(0).Rows(i).Item("SPR_CONFIRM_PLUS")) Then
                    aStructFillTableWord(8).FillString(i) = CDec(0).ToString("N2")
                Else
                    aStructFillTableWord(8).FillString(i) = CDec(DS_PS_SALDO.Tables(0).Rows(i).Item("SPR_CONFIRM_PLUS")).ToString("N2")
                End If

                If IsDBNull(DS_PS_SALDO.Tables(0).Rows(i).Item("SPR_CONFIRM_MINUS")) Then
                    aStructFillTableWord(9).FillString(i) = CDec(0).ToString("N2")
                Else
                    aStructFillTableWord(9).FillString(i) = CDec(DS_PS_SALDO.Tables(0).Rows(i).Item("SPR_CONFIRM_MINUS")).ToString("N2")
                End If

                If IsDBNull(DS_PS_SALDO.Tables(0).Rows(i).Item("SALDO")) Then
                    aStructFillTableWord(10).FillString(i) = CDec(0).ToString("N2")
                Else
                    aStructFillTableWord(10).FillString(i) = CDec(DS_PS_SALDO.Tables(0).Rows(i).Item("SALDO")).ToString("N2")
                End If

                ' Counterparty name, country code and country name are plain text and stay blank
                ' when null.
                If IsDBNull(DS_PS_SALDO.Tables(0).Rows(i).Item("NAMEP")) Then
                    aStructFillTableWord(11).FillString(i) = ""
                Else
                    aStructFillTableWord(11).FillString(i) = DS_PS_SALDO.Tables(0).Rows(i).Item("NAMEP").ToString
                End If

                If IsDBNull(DS_PS_SALDO.Tables(0).Rows(i).Item("KODS")) Then
                    aStructFillTableWord(12).FillString(i) = ""
                Else
                    aStructFillTableWord(12).FillString(i) = DS_PS_SALDO.Tables(0).Rows(i).Item("KODS").ToString
                End If

                If IsDBNull(DS_PS_SALDO.Tables(0).Rows(i).Item("NAMES")) Then
                    aStructFillTableWord(13).FillString(i) = ""
                Else
                    aStructFillTableWord(13).FillString(i) = DS_PS_SALDO.Tables(0).Rows(i).Item("NAMES").ToString
                End If

            Next i

        Catch ex As Exception
            ' The message carries the full exception text, including the stack trace, and the
            ' method stops with the array only partly filled.
            MsgError("Ошибка при расчёте сальдо по УК." & vbNewLine & ex.ToString, Me.Text)
            Exit Sub
        Finally
            ' Finally runs on every path, including the early exit after an empty result.
            gConString.Close()
        End Try
    End Sub

    Private Sub TunerTemplate()
        Dim strFullNameTemplate As String = ""
        ' The box text is used untrimmed here, unlike in RestoreTemplate and the TextChanged
        ' handler.
        gPathTemplate = TxtTemplatePath.Text

        ' A single trailing backslash is stripped, so both "C:\T\" and "C:\T" give
        ' "C:\T\TEMPLATE_UVED_SALDO_181I.DOC".
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)

        strFullNameTemplate = gPathTemplate & "\" & "TEMPLATE_UVED_SALDO_181I.DOC"

        Try
            If Not File.Exists(strFullNameTemplate) Then
                Beep()
                MsgBox("Не найден файл с шаблоном письма:" & vbNewLine & strFullNameTemplate, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном письма:" & vbNewLine & strFullNameTemplate & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        ' The template is opened with ShowByViewerFromReestr, with this form's handle passed
        ' along.
        ShowByViewerFromReestr(strFullNameTemplate, Me.Handle, False)

    End Sub

    Private Sub RestoreTemplate()
        Dim strFullNameTemplate As String = ""
        Dim strSorceFileName As String = ""

        ' The backup copy lives in the application folder gAppBCCASPath under the .BAC extension.
        strSorceFileName = gAppBCCASPath & "\" & "TEMPLATE_UVED_SALDO_181I.BAC"

        Try
            ' The backup is checked before anything else, so a missing backup leaves the current
            ' template untouched.
            If Not File.Exists(strSorceFileName) Then
                Beep()
                MsgBox("Не найден файл с резерной копией шаблона письма:" & vbNewLine & strSorceFileName, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с резерной копией шаблона письма:" & vbNewLine & strSorceFileName & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try


        gPathTemplate = TxtTemplatePath.Text.Trim
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        strFullNameTemplate = gPathTemplate & "\" & "TEMPLATE_UVED_SALDO_181I.DOC"

        Try
            ' Confirmation is asked only when a template already exists; Cancel keeps it, and an
            ' error while checking is ignored so the restore carries on.
            If File.Exists(strFullNameTemplate) Then
                Beep()
                If MsgBox("Существующий шаблон письма:" & vbNewLine & strFullNameTemplate & vbNewLine & _
                    "будет заменён резерной копией шаблона письма:" & vbNewLine & strSorceFileName & vbNewLine & vbNewLine & _
                    "Выполнить замену ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, _
                    "Запрос на подтверждение выполнения операции") <> MsgBoxResult.Ok Then Exit Sub
            End If
        Catch ex As Exception
        End Try

        Try
            ' Delete errors, such as the file being absent, are swallowed; if the old file could
            ' not be removed, FileCopy below reports the failure.
            Kill(strFullNameTemplate)
        Catch ex As Exception
        End Try

        Try
            ' The restore is reported as successful only after this copy finishes without an
            ' exception.
            FileCopy(strSorceFileName, strFullNameTemplate)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при копировании файла шаблона " & vbNewLine _
                   & strSorceFileName & vbNewLine & "в файл " & vbNewLine & strFullNameTemplate & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        MsgBox("Шаблон письма восстановлен из резервной копии.", MsgBoxStyle.Information, Me.Text)

    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles BtnFolderBrowser.Click
        ' The dialog starts in the typed folder only when Dir finds it as a directory; Dir returns
        ' an empty string otherwise, whose length 0 converts to False.
        Dim strDir As String = TxtFilePath.Text.Trim
        If strDir.Length > 0 Then
            If strDir.Substring(strDir.Length - 1, 1) = "\" Then
                strDir = strDir.Substring(0, strDir.Length - 1)
            End If
            Try
                If Dir(strDir, FileAttribute.Directory).Trim.Length Then
                    FolderBrowserDialog1.SelectedPath = strDir
                End If
            Catch ex As Exception
            End Try
        End If
        ' Setting TxtFilePath fires its TextChanged, which saves the chosen folder and sets
        ' gPathLetters.
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then TxtFilePath.Text = FolderBrowserDialog1.SelectedPath
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' CheckUslOtbora gates the search; if it fails, nothing on the form is disabled or
        ' cleared.
        If Not CheckUslOtbora() Then Exit Sub
        ' The filter and settings groups are disabled while FillGrid runs and enabled again
        ' afterwards; preview and make stay disabled here.
        GbTuner.Enabled = False
        GbUslOtbora.Enabled = False
        btnPreview.Enabled = False
        btnMake.Enabled = False
        GridDocCount = 0
        LbCount.Text = ""
        LbNAMER.Text = ""
        ' FillGrid gets False only when btnSelect itself is the sender; btnShowJournal passes its
        ' own sender, so that call gets True.
        If sender Is btnSelect Then
            FillGrid(False)
        Else
            FillGrid(True)
        End If
        GbTuner.Enabled = True
        GbUslOtbora.Enabled = True
    End Sub

    ''' <summary>
    ''' The filters are reset to defaults, the date to gBaseDate, and the search is rerun as if
    ''' btnSelect were clicked, so FillGrid(False).
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        cmbKodContract.SelectedIndex = 0
        txtD_CALC.Text = Format(gBaseDate, "dd.MM.yyyy")
        rbtnAll.Checked = True
        btnSelect_Click(btnSelect, EventArgs.Empty)
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnPreview.Click
        Preview()
    End Sub

    Private Sub btnTunerTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnTunerTemplate.Click
        TunerTemplate()
    End Sub

    Private Sub BtnFolderTemplateBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles BtnFolderTemplateBrowser.Click
        Dim strDir As String = TxtTemplatePath.Text.Trim
        If strDir.Length > 0 Then
            If strDir.Substring(strDir.Length - 1, 1) = "\" Then
                strDir = strDir.Substring(0, strDir.Length - 1)
            End If
            Try
                If Dir(strDir, FileAttribute.Directory).Trim.Length Then
                    FolderBrowserDialog1.SelectedPath = strDir
                End If
            Catch ex As Exception
            End Try
        End If
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then TxtTemplatePath.Text = FolderBrowserDialog1.SelectedPath
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub btnRestoreTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnRestoreTemplate.Click
        RestoreTemplate()
    End Sub

    Private Sub btnTunerFileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnTunerFileName.Click
        Dim f As New FrmTunerUVED_SALDO
        ' The flag is read through the type name and is reset before the dialog opens, so only a
        ' save made in this dialog triggers ReadTunerFileName.
        FrmTunerUVED_SALDO.saveFlag_Update_OK = False
        f.ShowDialog()
        If FrmTunerUVED_SALDO.saveFlag_Update_OK Then
            ReadTunerFileName()
        End If
    End Sub

    Private Sub TxtTemplatePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles TxtTemplatePath.TextChanged
        Dim strErr As String

        ' The buttons are disabled and gPathTemplate cleared up front, so any early exit leaves
        ' the template actions off until a folder passes every step.
        btnTunerTemplate.Enabled = False
        btnRestoreTemplate.Enabled = False
        gPathTemplate = ""

        ' While the box has focus the text may be a partial path, so the check waits for Validated.
        ' Otherwise, when the text names an existing folder, that path is saved to settings and
        ' seeded with the template.
        If sender IsNot Nothing AndAlso TxtTemplatePath.Focused Then Exit Sub
        If TxtTemplatePath.Text.Trim.Length > 0 AndAlso Directory.Exists(TxtTemplatePath.Text.Trim) Then

            strErr = "Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName
            Try
                ' The folder is stored under the "PathTemplate" key; if saving fails, the method
                ' leaves before gPathTemplate is set.
                SetPath(False, "PathTemplate", TxtTemplatePath.Text.Trim)
            Catch ex As Exception
                Beep()
                MsgBox(strErr & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End Try

            gPathTemplate = TxtTemplatePath.Text.Trim
            If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)

            ' The template is copied in from the application folder only when missing, so an
            ' edited template in the chosen folder is never overwritten here.
            If Not File.Exists(gPathTemplate & "\" & "TEMPLATE_UVED_SALDO_181I.DOC") Then
                Try
                    FileCopy(gAppBCCASPath & "\" & "TEMPLATE_UVED_SALDO_181I.DOC", gPathTemplate & "\" & "TEMPLATE_UVED_SALDO_181I.DOC")
                Catch ex As Exception
                    Beep()
                    MsgBox("Ошибка при копировании файла шаблона " _
                           & vbNewLine & gAppBCCASPath & "\" & "TEMPLATE_UVED_SALDO_181I.DOC" _
                           & vbNewLine & "в каталог с шаблонами в файл " & vbNewLine & gPathTemplate & "\" & "TEMPLATE_UVED_SALDO_181I.DOC" _
                           & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try
            End If

            ' The template buttons are enabled only after the folder exists, the path is saved and
            ' the template file is present.
            btnTunerTemplate.Enabled = True
            btnRestoreTemplate.Enabled = True

        End If
    End Sub

    Private Sub TxtTemplatePath_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles TxtTemplatePath.Validated
        ' Passing Nothing as sender skips the Focused check, so the full check runs once the box
        ' has been validated.
        TxtTemplatePath_TextChanged(Nothing, EventArgs.Empty)
    End Sub

    Private Sub TxtFilePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles TxtFilePath.TextChanged
        Dim strErr As String
        ' gPathLetters is cleared first, so a folder that does not exist leaves it empty; unlike
        ' the template path, this runs on every keystroke.
        gPathLetters = ""
        If TxtFilePath.Text.Trim.Length > 0 AndAlso Directory.Exists(TxtFilePath.Text.Trim) Then
            strErr = "Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName
            Try
                ' The output folder is stored under the "PathLetters" key before gPathLetters
                ' takes the trimmed path.
                SetPath(False, "PathLetters", TxtFilePath.Text.Trim)
            Catch ex As Exception
                Beep()
                MsgBox(strErr & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End Try
            gPathLetters = TxtFilePath.Text.Trim
        End If
    End Sub


    Private Sub btnShowJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnShowJournal.Click
        Dim f As New FrmUVED_SALDO_LOG
        f.ShowDialog()
        ' After the journal closes, the search reruns with btnShowJournal as sender, so FillGrid
        ' receives True.
        btnSelect_Click(sender, EventArgs.Empty)
    End Sub

    Private Sub FrmUVED_SALDO_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The preview folder is deleted recursively with its contents; errors are ignored so the
        ' form still closes.
        If strDirPreview.Trim.Length > 0 Then
            Try
                If Directory.Exists(strDirPreview.Trim) Then Directory.Delete(strDirPreview.Trim, True)
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class

' Code-behind for a form that lists records matching user-chosen filters and prints them through a
' document template kept in a user-chosen folder. Set_Find_FillTable_StuctArray reads the filter
' controls and one grid row, runs a stored procedure into DS_PS_ENDPS, and converts each returned
' row into the shared aStructFillTableWord array, one entry per placeholder string. The template
' handlers keep gPathTemplate and gPathLetters in step with the two path boxes, save valid paths
' to the settings file, and enable the template buttons only after the folder check passes.
' btnSelect_Click is the common refresh path, reached from the select button, btnClear_Click and
' btnShowJournal_Click.
Imports System.ComponentModel
Imports System.IO
Imports BCCAS.Current
Imports BCCAS.Dict
Imports ELSANOR.GLOBAL
Imports ClosedXML.Excel

Partial Public Class FrmUVED_ALL_ENDPS
    Inherits System.Windows.Forms.Form

    ' кол-во записей отобранных в сетке

    ' хранения файлов, используемых в предварительном просмотре

    ' переменные, используемые в задаче

    Private Sub Set_Find_FillTable_StuctArray(ByVal intRowIndex As Integer)
        Dim i As Integer, intRowCount As Integer
        i = 0
        intRowCount = 0
        Try
            ' код резидента
            Dim _RESIDENT_CODE As String = "NULL"
            ' The Object-typed filter locals stay DBNull.Value unless their control has a value,
            ' so the matching parameter is sent as SQL NULL.
            Dim _PS_TYPE As Object = DBNull.Value
            Dim _D_BEG_Search As Object = DBNull.Value
            Dim _D_END_Search As Object = DBNull.Value
            Dim _STATUS_UVED As String = "NULL"
            Dim _SALDO As String = "NULL"
            Dim _D_CALC As Object = DBNull.Value

            ' The resident code is the trimmed display text of the RESIDENT_ID cell in the grid
            ' row given by intRowIndex, so that index must be a valid row.
            _RESIDENT_CODE = GridDoc.Rows(intRowIndex).Cells.Item("RESIDENT_ID").FormattedValue.ToString.Trim

            ' Index 0 leaves the type as DBNull; any other selection sends only the first
            ' character of the combo text.
            If cmbKodContract.SelectedIndex > 0 Then
                _PS_TYPE = Mid(cmbKodContract.Text, 1, 1)
            End If

            ' CDate throws on text that is not a date, and the Catch below then reports it as a
            ' data error.
            If Me.txtD_END_BEG.Text.Trim.Length > 0 Then
                _D_BEG_Search = CDate(Me.txtD_END_BEG.Text.Trim)
            End If

            If Me.txtD_END_END_PO.Text.Trim.Length > 0 Then
                _D_END_Search = CDate(Me.txtD_END_END_PO.Text.Trim)
            End If

            _STATUS_UVED = "0"
            ' Combo index 1 sends "1", index 2 sends "2", and any other index, including -1 for no
            ' selection, sends "0".
            Select Case CmbStatusUved.SelectedIndex
                Case 1
                    _STATUS_UVED = "1"
                Case 2
                    _STATUS_UVED = "2"
            End Select

            If Me.txtD_CALC.Text.Trim.Length > 0 Then
                _D_CALC = CDate(Me.txtD_CALC.Text.Trim)
            End If

            ' The saldo code comes from whichever radio button is checked: rbtnAll gives 0,
            ' rbtnNull 1, rbtnNotNull 4, rbtnPlus 2, and anything else falls through to 3.
            If rbtnAll.Checked Then
                _SALDO = "0"
            ElseIf rbtnNull.Checked Then
                _SALDO = "1"
            ElseIf rbtnNotNull.Checked Then
                _SALDO = "4"
            ElseIf rbtnPlus.Checked Then
                _SALDO = "2"
            Else
                _SALDO = "3"
            End If

            ' Execute a query to read the PS
            Dim queryString As String = "EXECUTE PS_SELECT_UVED_ALL_ENDPS_LIST_PS " & _
                " @BANK_ID          = " + Common.gBANK_ID.ToString + _
                ",  @RESIDENT_ID      = @RESIDENT_ID" + _
                ",  @D_BEG            = @D_BEG" + _
                ",  @D_END            = @D_END" + _
                ",  @PS_TYPE          = @PS_TYPE" + _
                ",  @STATUS_UVED      = " + _STATUS_UVED + _
                ",  @SALDO            = " + _SALDO + _
                ",  @D_CALC           = @D_CALC" + _
                ",  @PR_REZ           = " + PR_REZ + _
                ",  @PR_NOTREZ        = " + PR_NOTREZ + _
                ",  @TYPE_B           = " + TYPE_B + _
                ",  @TYPE_F           = " + TYPE_F + _
                ",  @TYPE_I           = " + TYPE_I + _
                ",  @TYPE_P           = " + TYPE_P + _
                ",  @TYPE_U           = " + TYPE_U + _
                ",  @UID              = " + User.UID.ToString + _
               ",  @REPORT_NAME      = @REPORT_NAME"

            ' The query text inserts the bank id, the status and saldo codes, PR_REZ, PR_NOTREZ,
            ' the TYPE_ fields and the user id as literal text, while the resident, both dates,
            ' the type, the calculation date and the report name are bound below. Each @name left
            ' in the text needs a matching parameter here, or SQL Server rejects the batch as an
            ' undeclared variable.
            Dim da As New SqlClient.SqlDataAdapter(queryString, gConString)
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _RESIDENT_CODE)
            da.SelectCommand.Parameters.Add("@D_BEG", SqlDbType.DateTime).Value = _D_BEG_Search
            da.SelectCommand.Parameters.Add("@D_END", SqlDbType.DateTime).Value = _D_END_Search
            da.SelectCommand.Parameters.AddWithValue("@PS_TYPE", _PS_TYPE)
            da.SelectCommand.Parameters.Add("@D_CALC", SqlDbType.DateTime).Value = _D_CALC
            ' An empty report name is sent as NULL; otherwise it is trimmed and uppercased.
            da.SelectCommand.Parameters.AddWithValue("@REPORT_NAME", If(NameReport.Trim.Length = 0, DBNull.Value, CObj(NameReport.Trim.ToUpper)))
            ' Clearing first stops rows from a previous run from mixing with this result in the
            ' same table.
            DS_PS_ENDPS.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_PS_ENDPS, "PS_UVED_ENDPS")

            ' количество ПС
            intRowCount = DS_PS_ENDPS.Tables(0).Rows.Count

            ' With no rows the method leaves before aStructFillTableWord is rebuilt, so whatever
            ' an earlier run stored there is left unchanged.
            If intRowCount <= 0 Then ' если данных для печати нет, то вывести сообщение 
                Beep()
                MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Text)
                Exit Sub
            End If

            ' Eleven entries are allocated, but only indexes 0 to 9 get a placeholder and data
            ' here.
            ReDim aStructFillTableWord(0 To 10)

            aStructFillTableWord(0).FindString = "[номер УК]"
            aStructFillTableWord(1).FindString = "[дата УК]"
            aStructFillTableWord(2).FindString = "[номер контракта]"
            aStructFillTableWord(3).FindString = "[дата контракта]"
            aStructFillTableWord(4).FindString = "[код валюты контракта]"
            aStructFillTableWord(5).FindString = "[сумма контракта]"
            aStructFillTableWord(6).FindString = "[дата завершения исполнения обязательств]"
            aStructFillTableWord(7).FindString = "[сальдо]"
            aStructFillTableWord(8).FindString = "[наименование компании-нерезидента]"
            aStructFillTableWord(9).FindString = "[код страны компании-нерезидента]"

            i = 0
            Do While i <= 9
                ' Each column array gets intRowCount + 1 slots; for 3 rows that is indexes 0 to 3,
                ' and the loop below fills only 0 to 2.
                ReDim Preserve aStructFillTableWord(i).FillString(0 To intRowCount)
                i = i + 1
            Loop

            i = 0
            ' Row i of the result goes to index i of every FillString, so the ten arrays at one
            ' index together describe one record.
            Do While i <= (intRowCount - 1)
                aStructFillTableWord(0).FillString(i) = DS_PS_ENDPS.Tables(0).Rows(i)("N_PS").ToString
                If IsDBNull(DS_PS_ENDPS.Tables(0).Rows(i)("D_PS")) Then
                    aStructFillTableWord(1).FillString(i) = ""
                Else
                    ' Dates are passed through FormatDateForDDdotMMdotYYYY; a NULL date becomes an
                    ' empty string.
                    aStructFillTableWord(1).FillString(i) = FormatDateForDDdotMMdotYYYY(CDate(DS_PS_ENDPS.Tables(0).Rows(i)("D_PS")))
                End If
                If IsDBNull(DS_PS_ENDPS.Tables(0).Rows(i)("N_KONTR")) Then
                    aStructFillTableWord(2).FillString(i) = ""
                Else
                    aStructFillTableWord(2).FillString(i) = DS_PS_ENDPS.Tables(0).Rows(i)("N_KONTR").ToString
                End If
                If IsDBNull(DS_PS_ENDPS.Tables(0).Rows(i)("D_KONTR")) Then
                    aStructFillTableWord(3).FillString(i) = ""
                Else
                    aStructFillTableWord(3).FillString(i) = FormatDateForDDdotMMdotYYYY(CDate(DS_PS_ENDPS.Tables(0).Rows(i)("D_KONTR")))
                End If
                aStructFillTableWord(4).FillString(i) = DS_PS_ENDPS.Tables(0).Rows(i)("KVALK").ToString
                If IsDBNull(DS_PS_ENDPS.Tables(0).Rows(i)("SUMK")) Then
                    aStructFillTableWord(5).FillString(i) = ""
                Else
                    ' A zero contract sum is printed as the literal marker "БС"; any other sum is
                    ' formatted with N2, so 1234.5 becomes 1,234.50 under en-US culture.
                    If DS_PS_ENDPS.Tables(0).Rows(i)("SUMK") = 0 Then
                        aStructFillTableWord(5).FillString(i) = "БС"
                    Else
                        aStructFillTableWord(5).FillString(i) = CDec(DS_PS_ENDPS.Tables(0).Rows(i)("SUMK")).ToString("N2")
                    End If
                End If
                If IsDBNull(DS_PS_ENDPS.Tables(0).Rows(i)("D_END")) Then
                    aStructFillTableWord(6).FillString(i) = ""
                Else
                    aStructFillTableWord(6).FillString(i) = FormatDateForDDdotMMdotYYYY(CDate(DS_PS_ENDPS.Tables(0).Rows(i)("D_END")))
                End If
                If IsDBNull(DS_PS_ENDPS.Tables(0).Rows(i)("SALDO")) Then
                    ' A missing saldo still prints as zero with two decimals, whereas a missing
                    ' name or country code becomes the text "0".
                    aStructFillTableWord(7).FillString(i) = 0.ToString("N2")
                Else
                    aStructFillTableWord(7).FillString(i) = CDec(DS_PS_ENDPS.Tables(0).Rows(i)("SALDO")).ToString("N2")
                End If

                If IsDBNull(DS_PS_ENDPS.Tables(0).Rows(i)("NAMEP")) Then
                    aStructFillTableWord(8).FillString(i) = 0.ToString
                Else
                    aStructFillTableWord(8).FillString(i) = DS_PS_ENDPS.Tables(0).Rows(i)("NAMEP").ToString
                End If
                If IsDBNull(DS_PS_ENDPS.Tables(0).Rows(i)("KODS")) Then
                    aStructFillTableWord(9).FillString(i) = 0.ToString
                Else
                    aStructFillTableWord(9).FillString(i) = DS_PS_ENDPS.Tables(0).Rows(i)("KODS").ToString
                End If

                i = i + 1
            Loop

        Catch ex As Exception
            ' Any failure, including a bad date in one of the filter boxes, ends here with the
            ' full exception text. The array may then be only partly rebuilt.
            Common.MsgError("Ошибка получения данных по УК Клиента Банка." + ControlChars.CrLf + ex.ToString, Text)
        Finally
            ' The Finally block also runs on the Exit Sub for an empty result, so the shared
            ' connection object is closed on every path.
            gConString.Close()
        End Try
    End Sub

    Private Sub TunerTemplate()
        Dim strFullNameTemolate As String = ""
        gPathTemplate = TxtTemplatePath.Text.Trim

        ' A trailing backslash is dropped before the file name is joined, so both "C:\T\" and
        ' "C:\T" give "C:\T\TEMPLATE_UVED_ALL_ENDPS_181I.DOC".
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If

        strFullNameTemolate = gPathTemplate + "\" + "TEMPLATE_UVED_ALL_ENDPS_181I.DOC"
        Try
            ' The file is checked again at click time because it may have been removed after the
            ' path box enabled this button.
            If Not System.IO.File.Exists(strFullNameTemolate) Then
                Beep()
                MsgBox("Не найден файл с шаблоном письма:" + ControlChars.CrLf + strFullNameTemolate, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном письма:" + ControlChars.CrLf + strFullNameTemolate + ControlChars.CrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        ' The template file is handed to ShowByViewerFromReestr together with this form's window
        ' handle.
        ShowByViewerFromReestr(strFullNameTemolate, Handle, False)
    End Sub

    Private Sub RestoreTemplate()
        Dim strFullNameTemolDest As String = "", strFullNameTemolSource As String = ""

        ' The backup copy is always read from gAppBCCASPath, whatever the template path box holds.
        strFullNameTemolSource = gAppBCCASPath + "\TEMPLATE_UVED_ALL_ENDPS_181I.BAC"
        Try
            If Not System.IO.File.Exists(strFullNameTemolSource) Then
                Beep()
                MsgBox("Не найден файл с резерной копией шаблона письма:" + ControlChars.CrLf + strFullNameTemolSource, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с резерной копией шаблона письма:" + ControlChars.CrLf + strFullNameTemolSource + ControlChars.CrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        gPathTemplate = TxtTemplatePath.Text.Trim
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If
        strFullNameTemolDest = gPathTemplate + "\" + "TEMPLATE_UVED_ALL_ENDPS_181I.DOC"
        Try
            ' Confirmation is asked only when a template already exists; Cancel leaves it
            ' untouched. An exception during this check is ignored, and the restore then goes
            ' ahead without asking.
            If System.IO.File.Exists(strFullNameTemolDest) Then
                Beep()
                If MsgBox("Существующий шаблон письма:" + ControlChars.CrLf + strFullNameTemolDest + ControlChars.CrLf + "будет заменён резерной копией шаблона письма:" + ControlChars.CrLf + strFullNameTemolSource + ControlChars.CrLf + ControlChars.CrLf + _
                          "Выполнить замену ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Запрос на подтверждение выполнения операции") <> MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try
        Try
            ' Errors from Kill are ignored, for example when there is no file yet, so the copy
            ' below still runs.
            Kill(strFullNameTemolDest)
        Catch ex As Exception
        End Try
        Try
            ' FileCopy writes the backup's bytes under the .DOC name in the template folder.
            FileCopy(strFullNameTemolSource, strFullNameTemolDest)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при копировании файла шаблона " + ControlChars.CrLf + strFullNameTemolSource + ControlChars.CrLf + "в файл " + ControlChars.CrLf + strFullNameTemolDest + ControlChars.CrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        MsgBox("Шаблон письма восстановлен из резервной копии.", MsgBoxStyle.Information, Text)
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim s As String = TxtFilePath.Text.Trim

        ' An existing folder from the box is preselected in the dialog; FileSystem.Dir returns a
        ' non-empty name only when that directory exists, and any error just leaves the dialog's
        ' default.
        If s.Length > 0 Then
            If s.Substring(s.Length - 1, 1) = "\" Then
                s = s.Substring(0, s.Length - 1)
            End If
            Try
                If FileSystem.Dir(s, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Setting the text raises TxtFilePath_TextChanged, which saves the path and sets
            ' gPathLetters.
            TxtFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Filters and output buttons are locked during the refresh. Only the two group boxes are
        ' unlocked again here, so btnPreview and btnMake stay off unless enabled elsewhere.
        Me.GbTuner.Enabled = False
        Me.GbUslOtbora.Enabled = False
        Me.btnPreview.Enabled = False
        Me.btnMake.Enabled = False
        GridDocCount = 0
        Me.LbCount.Text = ""
        Me.LbNAMER.Text = ""

        If CheckUslOtbora() Then
            ' The sender selects the FillGrid mode: btnSelect and btnClear_Click pass btnSelect,
            ' which gives FillGrid(False), while btnShowJournal_Click passes its own button, which
            ' gives FillGrid(True).
            If sender Is Me.btnSelect Then
                FillGrid(False)
            Else
                FillGrid(True)
            End If
        End If
        Me.GbTuner.Enabled = True
        Me.GbUslOtbora.Enabled = True

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' The resident combo may be empty, so its index is reset only when it has items. The
        ' calculation date and the report name are not reset here.
        If Me.cmbResidents.Items.Count > 0 Then
            Me.cmbResidents.SelectedIndex = 0
        End If
        Me.cmbKodContract.SelectedIndex = 0
        Me.txtD_END_BEG.Text = ""
        Me.txtD_END_END_PO.Text = ""
        Me.CmbStatusUved.SelectedIndex = 0
        Me.rbtnAll.Checked = True
        ' Running the selection as if btnSelect were clicked reloads the grid with the cleared
        ' filters.
        btnSelect_Click(Me.btnSelect, System.EventArgs.Empty)
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Preview()
    End Sub
    
    Private Sub btnTunerTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerTemplate.Click
        TunerTemplate()
    End Sub

    Private Sub BtnFolderTemplateBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderTemplateBrowser.Click
        Dim s As String = TxtTemplatePath.Text.Trim

        If s.Length > 0 Then
            If s.Substring(s.Length - 1, 1) = "\" Then
                s = s.Substring(0, s.Length - 1)
            End If
            Try
                If FileSystem.Dir(s, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' As with the letters path, setting the text triggers the path check and save in
            ' TxtTemplatePath_TextChanged.
            TxtTemplatePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub btnRestoreTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreTemplate.Click
        RestoreTemplate()
    End Sub

    Private Sub btnTunerFileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerFileName.Click
        Dim frmA As New FrmTunerUVED_ALL_ENDPS()

        ' saveFlag_Update_OK is a shared field, reset before the dialog and read after it, so the
        ' settings are read again only when the dialog set it.
        FrmTunerUVED_ALL_ENDPS.saveFlag_Update_OK = False
        frmA.ShowDialog()
        frmA.Dispose()
        If FrmTunerUVED_ALL_ENDPS.saveFlag_Update_OK Then
            ' считать наименование файла и временного каталога с настройки
            ReadTunerFileName()
        End If

    End Sub

    Private Sub TxtTemplatePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemplatePath.TextChanged
        ' Every change first disables both template buttons and clears gPathTemplate, so they are
        ' turned on again only when every check below passes.
        Me.btnTunerTemplate.Enabled = False
        Me.btnRestoreTemplate.Enabled = False
        gPathTemplate = ""
        ' While the box has focus the text may be a partial path, so the check waits for Validated.
        If sender IsNot Nothing AndAlso TxtTemplatePath.Focused Then Exit Sub

        ' A path that is empty or not an existing directory leaves the buttons disabled and
        ' gPathTemplate empty.
        If TxtTemplatePath.Text.Trim.Length > 0 Then
            If System.IO.Directory.Exists(TxtTemplatePath.Text.Trim) Then
                Dim s As String = "Ошибка записи информации в файл " + ControlChars.CrLf + gBCCASSETFileName
                Try
                    ' An existing directory, set in code or validated, is saved to the settings file.
                    SetPath(False, "PathTemplate", TxtTemplatePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(s + ControlChars.CrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try

                gPathTemplate = TxtTemplatePath.Text.Trim
                If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
                    gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
                End If
                ' When the chosen folder has no template yet, the default .DOC is copied into it
                ' from gAppBCCASPath; if that copy fails, the buttons stay disabled.
                If Not System.IO.File.Exists(gPathTemplate + "\" + "TEMPLATE_UVED_ALL_ENDPS_181I.DOC") Then
                    Try
                        FileCopy(gAppBCCASPath + "\" + "TEMPLATE_UVED_ALL_ENDPS_181I.DOC", gPathTemplate + "\" + "TEMPLATE_UVED_ALL_ENDPS_181I.DOC")
                    Catch ex As Exception
                        Beep()
                        MsgBox("Ошибка при копировании файла шаблона " + ControlChars.CrLf + gAppBCCASPath + "\" + "TEMPLATE_UVED_ALL_ENDPS_181I.DOC" + ControlChars.CrLf + _
                               "в каталог с шаблонами в файл " + ControlChars.CrLf + gPathTemplate + "\" + "TEMPLATE_UVED_ALL_ENDPS_181I.DOC" + ControlChars.CrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Sub
                    End Try
                End If
                Me.btnTunerTemplate.Enabled = True
                Me.btnRestoreTemplate.Enabled = True
            End If
        End If
    End Sub

    Private Sub TxtTemplatePath_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles TxtTemplatePath.Validated
        ' Passing Nothing as sender skips the focus check, so the full check runs once the box
        ' loses focus.
        TxtTemplatePath_TextChanged(Nothing, EventArgs.Empty)
    End Sub

    Private Sub TxtFilePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFilePath.TextChanged
        ' gPathLetters is cleared on each change and set again only when the text names an
        ' existing directory and the save succeeds. There is no focus check here, so each
        ' keystroke that forms an existing path is saved.
        gPathLetters = ""

        If TxtFilePath.Text.Trim.Length > 0 Then
            If System.IO.Directory.Exists(TxtFilePath.Text.Trim) Then
                Dim s As String = "Ошибка записи информации в файл " + ControlChars.CrLf + gBCCASSETFileName
                Try
                    SetPath(False, "PathLetters", TxtFilePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(s + ControlChars.CrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try

                gPathLetters = TxtFilePath.Text.Trim
            End If
        End If
    End Sub


    Private Sub btnShowJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowJournal.Click
        Dim frmK As New FrmUVED_ALL_ENDPS_LOG()
        frmK.ShowDialog()
        frmK.Dispose()
        ' After the journal closes, the grid is reloaded. Because this button is the sender,
        ' btnSelect_Click calls FillGrid(True).
        btnSelect_Click(sender, System.EventArgs.Empty)
    End Sub

    Private Sub FrmUVED_ALL_ENDPS_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' если во время сеанса работы создавался каталог
        ' то удаляем его
        If strDirPreview.Trim.Length > 0 Then
            Try
                If System.IO.Directory.Exists(strDirPreview.Trim) Then
                    ' The folder is deleted recursively, with any files still in it. Errors are
                    ' ignored and e.Cancel is never set, so a failed delete does not stop the form
                    ' from closing.
                    Directory.Delete(strDirPreview.Trim, True)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class

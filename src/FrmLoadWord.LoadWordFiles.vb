' Loads or only checks Word files of several document kinds, each chosen by its own checkbox on
' the form. CkeckBeforLoad requires both path boxes to be filled. It then hands off to
' Load_WordFiles, which runs Check, resets the shared totals, starts the protocol and calls each
' selected per-kind loader with the same OnlyCheck flag. Check compares GridDoc.Tag with each
' ticked checkbox's Tag, so the grid must be showing that kind's list, and it also needs at least
' one selected row. Picking a new source folder goes through ClearForm before the folder is
' scanned again, which resets every selection.
Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form

#Region "Общие процедуры выполнения"
    ''' <summary>
    ''' Each blank path box gets its own message, so both can appear in a row; only when neither is
    ''' blank does OnlyCheck pass to Load_WordFiles.
    ''' </summary>
    Private Sub CkeckBeforLoad(ByVal OnlyCheck As Boolean)
        '-------------------------------------------------------------------------------------------------
        If Me.tbPathToWordFiles.Text.Trim.Length = 0 Or _
           Me.tbPathProtocol.Text.TrimStart.Length = 0 Then
            If Me.tbPathToWordFiles.Text.Trim.Length = 0 Then _
                MsgBox("Укажите путь к каталогу с файлами.", MsgBoxStyle.Information, Me.Text)
            If Me.tbPathProtocol.Text.Trim.Length = 0 Then _
                MsgBox("Укажите путь к каталогу с протоколом.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        '-------------------------------------------------------------------------------------------------
        Load_WordFiles(OnlyCheck)
    End Sub
    ''' <summary>
    ''' OnlyCheck True ends with a check-only message; otherwise totals go to WriteEndProtokol and
    ''' open MDI forms may be refreshed. Both outcomes then close and reopen the protocol.
    ''' </summary>
    Private Sub Load_WordFiles(ByVal OnlyCheck As Boolean)
        '-------------------------------------------------------------------------------
        If Check() = False Then Exit Sub
        '-------------------------------------------------------------------------------
        Try
            ' These counters are fields, not locals, and are zeroed here so the totals later
            ' passed to WriteEndProtokol start fresh for each run.
            iTotalCountAll = 0
            iTotalCountOK = 0
            iTotalCountBAD = 0
            Cursor.Current = Cursors.WaitCursor
            '---------------------------------------------------------------------------
            StartWriteProtokol()
            '-------------------------------------------------------------------------------
            Dim iTotalCount As Integer = 0
            If Me.ChkSPR_VAL_OPR.Checked Then
                ' Convert.ToInt32 throws on a blank or non-numeric count box; the Catch below then
                ' logs the error and ends the whole run.
                iTotalCount = iTotalCount + System.Convert.ToInt32(Me.tbCount_SPR_VAL_OPR.Text.Trim)
            End If
            If Me.ChkSPR_CONFIRM.Checked Then
                iTotalCount = iTotalCount + System.Convert.ToInt32(Me.tbCount_SPR_CONFIRM.Text.Trim)
            End If
            If Me.ChkSPR_RUB.Checked Then
                iTotalCount = iTotalCount + System.Convert.ToInt32(Me.tbCount_SPR_RUB.Text.Trim)
            End If
            If Me.ChkPS.Checked Then
                iTotalCount = iTotalCount + System.Convert.ToInt32(Me.tbCount_PS.Text.Trim)
            End If
            '-------------------------------------------------------------------------------
            If Me.ChkPS.Checked Then Load_PS(OnlyCheck)
            ' Counting the PS call just above, the loaders run in the order PS, CONFIRM, VAL_OPR,
            ' RUB, which is not the order the counts are summed in.
            If Me.ChkSPR_CONFIRM.Checked Then Load_SPR_CONFIRM(OnlyCheck)
            If Me.ChkSPR_VAL_OPR.Checked Then Load_SPR_VAL_OPR(OnlyCheck)
            If Me.ChkSPR_RUB.Checked Then Load_SPR_RUB(OnlyCheck)
            '------------------------------------------------
            '------------------------------------------------
        Catch ex As Exception
            ' On any exception the error and a blank line go to the protocol, which is closed and
            ' reopened, and the method returns without the final message or summary; Finally still
            ' runs.
            Call WriteError(sw, "Загрузка/проверка информации прервана из-за ошибки:", ex.ToString)
            Call WriteLine(sw)
            CloseProtokol(OnlyCheck)
            OpenProtokol()
            Exit Sub
        Finally
            ' Runs on both the success and the failure path, so the progress bar and cursor are
            ' always reset.
            Me.ProgressBar1.Value = 0
            Cursor.Current = Cursors.Default
        End Try
        If OnlyCheck Then
            MsgBox("Проверка информации из Word-файла формата АСВКБ завершена.", MsgBoxStyle.Information, Me.Text)
        Else
            Call WriteEndProtokol(iTotalCountAll, iTotalCountOK, iTotalCountBAD)
            ' Open forms are refreshed only when at least one record was counted as OK.
            If iTotalCountOK > 0 Then _
               MDI.RefreshOpenForms(True)
            MsgBox("Загрузка информации из Word-файла формата АСВКБ завершена.", MsgBoxStyle.Information, Me.Text)
        End If
        '-------------------------------------------------------------------------------
        CloseProtokol(OnlyCheck)
        OpenProtokol()
    End Sub
    ''' <summary>
    ''' Check = False makes every early Exit Function return False; the first failed rule beeps,
    ''' shows one message and moves focus, so the user fixes one problem at a time.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False
        '--------------------------------------------------------------------------------------------------
        If ChkSPR_CONFIRM.Checked = False And _
           ChkPS.Checked = False And _
           ChkSPR_VAL_OPR.Checked = False And _
           ChkSPR_RUB.Checked = False Then
            Beep()
            MsgBox("Не выбран тип информации.", MsgBoxStyle.Exclamation, Me.Text)
            Me.GbXmlContent.Focus()
            Exit Function
        End If
        '--------------------------------------------------------------------------------------------------
        If ChkSPR_RUB.Checked And Me.GridDoc.Tag <> ChkSPR_RUB.Tag Then
            ' GridDoc.Tag holds the Tag of the kind the grid last listed, and ClearForm sets it to
            ' an empty string. OK clicks the matching show button, while Cancel only focuses it;
            ' either way the check fails. The grid holds one Tag, so two ticked kinds with
            ' different Tags can never both pass.
            Beep()
            If MsgBox("Не указаны файлы для загрузки для типа документов Справки о ПВРФ." + Chr(13) + Chr(10) + _
                      "Отобразить файлы в списочной форме ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) _
                       = MsgBoxResult.Ok Then
                btnShowSPR_RUB.PerformClick()
            Else
                btnShowSPR_RUB.Focus()
            End If
            Exit Function
        End If
        '------------------------------------------------------------------------------------------
        If ChkSPR_VAL_OPR.Checked And Me.GridDoc.Tag <> ChkSPR_VAL_OPR.Tag Then
            Beep()
            If MsgBox("Не указаны файлы для загрузки для типа документов Справки о ВО." + Chr(13) + Chr(10) + _
                         "Отобразить файлы в списочной форме ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) _
                         = MsgBoxResult.Ok Then
                btnShowSPR_VAL_OPR.PerformClick()
            Else
                btnShowSPR_VAL_OPR.Focus()
            End If
            Exit Function
        End If
        '------------------------------------------------------------------------------------------
        If ChkSPR_CONFIRM.Checked And Me.GridDoc.Tag <> ChkSPR_CONFIRM.Tag Then
            Beep()
            If MsgBox("Не указаны файлы для загрузки для типа документов Справки о ПД." + Chr(13) + Chr(10) + _
                         "Отобразить файлы в списочной форме ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) _
                         = MsgBoxResult.Ok Then
                btnShowSPR_CONFIRM.PerformClick()
            Else
                btnShowSPR_CONFIRM.Focus()
            End If
            Exit Function
        End If
        '------------------------------------------------------------------------------------------
        If ChkPS.Checked And Me.GridDoc.Tag <> ChkPS.Tag Then
            Beep()
            If MsgBox("Не указаны файлы для загрузки для типа документов ПС." + Chr(13) + Chr(10) + _
                         "Отобразить файлы в списочной форме ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) _
                         = MsgBoxResult.Ok Then
                btnShowPS.PerformClick()
            Else
                btnShowPS.Focus()
            End If
            Exit Function
        End If
        '------------------------------------------------------------------------------------------
        Dim iCntCheck As Integer = 0
        Dim iii As Integer
        For iii = 0 To GridDocCount - 1
            ' The SELECT_FLAG column index is looked up again on each pass. With 5 rows and 2 of
            ' them flagged, iCntCheck ends at 2 and the check passes.
            If Me.GridDoc(iii, GetColNumberByName(Me.ts, Me.tsColumnsCount, "SELECT_FLAG")) = True Then iCntCheck = iCntCheck + 1
        Next
        If iCntCheck = 0 Then
            Beep()
            MsgBox("Укажите файлы для загрузки.", MsgBoxStyle.Exclamation, Me.Text)
            Me.GridDoc.Focus()
            Exit Function
        End If
        '------------------------------------------------------------------------------------------
        If Me.tbPathProtocol.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Выберите каталог для протокола загрузки", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderProtokol.Focus()
            Exit Function
        End If
        '------------------------------------------------------------------------------------------
        Return True
    End Function

    ''' <summary>
    ''' The protocol path must be set first. The dialog starts at the current path box value if Dir
    ''' finds it as a directory, or else at the PathToLoadWord entry under PATHWORKDIR in the ini
    ''' file if Directory.Exists confirms it. Errors from Dir and from the ini read are swallowed,
    ''' which leaves the dialog's default folder.
    ''' </summary>
    Private Sub BtnFolderWordFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderWordFiles.Click
        '----------------------------------------------------------------------------------------
        Dim sDirFromIni As String = ""
        If Me.tbPathProtocol.Text.Trim.Length = 0 Then
            MsgBox("Укажите путь к каталогу для протокола.", MsgBoxStyle.Information, Me.Text)
            Me.BtnFolderProtokol.Focus()
            Exit Sub
        Else
            sDirFromIni = Me.tbPathToWordFiles.Text.Trim
            If sDirFromIni.Length > 0 Then
                ' Drops one trailing backslash, e.g. "C:\Docs\" becomes "C:\Docs".
                If sDirFromIni.Substring(sDirFromIni.Length - 1, 1) = "\" Then
                    sDirFromIni = sDirFromIni.Substring(0, sDirFromIni.Length - 1)
                End If
                Try
                    If Dir(sDirFromIni, FileAttribute.Directory).Trim.Length <> 0 Then
                        Me.FolderBrowserDialog1.SelectedPath = sDirFromIni
                    End If
                Catch ex As Exception
                End Try

            Else
                Try
                    sDirFromIni = GetPrivateIni("PATHWORKDIR", "PathToLoadWord", gBCCASSETFileName)
                Catch ex As Exception
                End Try
                If sDirFromIni.Trim.Length > 0 Then
                    ' Same trailing-backslash trim as above, done with Mid on the ini value.
                    If Mid(sDirFromIni, sDirFromIni.Length, 1) = "\" Then
                        sDirFromIni = Mid(sDirFromIni, 1, sDirFromIni.Length - 1)
                    End If
                Else
                    sDirFromIni = ""
                End If
                If sDirFromIni.ToString.Trim.Length > 0 Then
                    If System.IO.Directory.Exists(sDirFromIni) = True Then _
                        FolderBrowserDialog1.SelectedPath = sDirFromIni
                End If
            End If
        End If
        ' Only OK stores the path, clears the form and rescans the folder with
        ' CheckAndReadWordFiles; Cancel leaves everything unchanged.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.tbPathToWordFiles.Text = FolderBrowserDialog1.SelectedPath
            ClearForm()
            Call CheckAndReadWordFiles()
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Disables and unticks every kind, clears their counts, and disables the show and print
    ''' buttons. It also empties GridDoc.Tag, so Check rejects each kind until its list is shown
    ''' again.
    ''' </summary>
    Private Sub ClearForm()
        ChkPS.Enabled = False
        ChkSPR_CONFIRM.Enabled = False
        ChkSPR_VAL_OPR.Enabled = False
        ChkSPR_RUB.Enabled = False
        ChkPS.Checked = False
        ChkSPR_CONFIRM.Checked = False
        ChkSPR_VAL_OPR.Checked = False
        ChkSPR_RUB.Checked = False
        tbCount_PS.Text = ""
        tbCount_SPR_CONFIRM.Text = ""
        tbCount_SPR_VAL_OPR.Text = ""
        tbCount_SPR_RUB.Text = ""
        btnShowPS.Enabled = False
        btnShowSPR_CONFIRM.Enabled = False
        btnShowSPR_VAL_OPR.Enabled = False
        btnShowSPR_RUB.Enabled = False
        btnPrint.Enabled = False
        Me.LbCount.Text = ""
        GridDoc.Tag = ""
    End Sub
#End Region

End Class

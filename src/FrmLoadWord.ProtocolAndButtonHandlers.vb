' Writes a plain-text protocol of checking and loading Word documents, and handles the form's
' buttons, grid and check boxes. The protocol methods share the fields sw, fsw and
' strProtokolFileName. StartWriteProtokol must run first to open them. The WriteTotal methods and
' WriteEndProtokol add sections, and CloseProtokol ends the file. OpenProtokol later shows the
' last file in Notepad. Grid handlers keep the current row highlighted and toggle a row's
' SELECT_FLAG from column 0. The document check boxes in GbXmlContent behave as a one-of-many
' choice.
Imports System.IO

Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form

    Structure stPRIM
        Dim Row As String
        Dim Prim As String
    End Structure


    ''' <summary>
    ''' Creates the protocol folder if it is missing, builds a timestamped file name inside it,
    ''' opens the writer and writes the header. A blank folder makes CreateDirectory throw, so the
    ''' Catch shows the error and returns without opening anything.
    ''' </summary>
    Private Sub StartWriteProtokol()
        Try
            If Not Directory.Exists(tbPathProtocol.Text.Trim()) Then
                Directory.CreateDirectory(tbPathProtocol.Text.Trim())
            End If

            strProtokolFileName = tbPathProtocol.Text.Trim()
            ' Mid with the trimmed length as start returns the last character, so a backslash is
            ' added only when missing: "C:\Prot" and "C:\Prot\" both give "C:\Prot\" plus the
            ' timestamp name.
            If Mid(tbPathProtocol.Text.Trim(), tbPathProtocol.Text.Trim().Length, 1) <> "\" Then
                strProtokolFileName += "\"
            End If
            strProtokolFileName += Format(Now, "yyyy.MM.dd_HHmmss") + "_Load_xml_ASVKB.txt"
            ' FileMode.Create replaces any file of the same name; the name changes each second, so
            ' only runs started within the same second share a file.
            fsw = New IO.FileStream(strProtokolFileName, IO.FileMode.Create, IO.FileAccess.Write)
            sw = New IO.StreamWriter(fsw, System.Text.Encoding.Default)

            ' Header order: full file name, separator, gASVKB_FullName, title, then the start
            ' time.
            WriteRow(sw, strProtokolFileName)
            WriteLine(sw)
            WriteRow(sw, gASVKB_FullName)
            WriteEnter(sw)
            WriteRow(sw, "Протокол предварительной проверки и загрузки информации из WORD-файла формата АСВКБ.")
            WriteLine(sw)
            WriteRow(sw, "Начало предварительной проверки и загрузки   : " + Format(Now, "dd.MM.yyyy HH:mm:ss"))
            WriteEnter(sw)
        Catch ex As Exception
            Common.MsgError("Ошибка при подготовке протокола: " + ex.Message.ToString(), "Сообщение об ошибке")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Turns the table code into a Russian plural noun for the totals sentences. An unknown code
    ''' shows a message for programmers and writes nothing. The added and updated counts are always
    ''' written; the processed, without-errors and with-errors lines appear only when intALL is
    ''' above zero.
    ''' </summary>
    Private Sub WriteTotalForLoadDoc(ByVal intINSERT As Integer, _
                                     ByVal intUPDATE As Integer, _
                                     ByVal intALL As Integer, _
                                     ByVal intOK As Integer, _
                                     ByVal intBAD As Integer, _
                                     ByVal CountAlreadyLoad As Integer, _
                                     ByVal sNameTable As String)

        Dim sDocName As String = ""
        Select Case sNameTable
            Case "OPLATA" '= "Платежей"
                sDocName = "Платежей"
            Case "RESIDENTS" 'Клиентов Банка
                sDocName = "Клиентов Банка"
            Case "PS" 'Паспортов сделок
                sDocName = "Паспортов сделок"
            Case "SPR_CONFIRM" '"Справок о подтверждающих документах"
                sDocName = "Справок о подтверждающих документах"
            Case "SPR_VAL_OPR" '"Справок о валютных операциях"
                sDocName = "Справок о валютных операциях"
            Case "SPR_RUB" '"Справок о поступлении валюты Российской Федерации"
                sDocName = "Справок о поступлении валюты Российской Федерации"
            Case Else
                MsgBox("Нет обработки для таблицы " + sNameTable + " в функции WriteTotalForDoc", MsgBoxStyle.Information, "Сообщение для программистов")
                Exit Sub
        End Select

        WriteLine(sw)
        WriteRow(sw, "Добавлено " + sDocName + " - " + CStr(intINSERT))
        WriteRow(sw, "Обновлено " + sDocName + " - " + CStr(intUPDATE))
        ' For example, intINSERT=3, intUPDATE=1, intALL=0 writes only the "Добавлено" and
        ' "Обновлено" lines.
        If intALL > 0 Then
            WriteRow(sw, "Всего обработано " + sDocName + " - " + intALL.ToString())
            WriteTab(sw)
            WriteRow(sw, "без ошибок - " + vbTab + vbTab + intOK.ToString())
            WriteTab(sw)
            WriteRow(sw, "с ошибками - " + vbTab + vbTab + intBAD.ToString())
        End If
        WriteEnter(sw)

    End Sub

    ''' <summary>
    ''' Same table-code mapping as WriteTotalForLoadDoc, but without added and updated counts, for
    ''' runs that only check. The message for an unknown code also names WriteTotalForDoc.
    ''' </summary>
    Private Sub WriteTotalForCheckDoc(ByVal intALL As Integer, _
                                     ByVal intOK As Integer, _
                                     ByVal intBAD As Integer, _
                                     ByVal sNameTable As String)

        Dim sDocName As String = ""
        Select Case sNameTable
            Case "OPLATA" ' = "Платежей"
                sDocName = "Платежей"
            Case "RESIDENTS" 'Клиентов Банка
                sDocName = "Клиентов Банка"
            Case "PS" 'Паспортов сделок
                sDocName = "Паспортов сделок"
            Case "SPR_CONFIRM" '"Справок о подтверждающих документах"
                sDocName = "Справок о подтверждающих документах"
            Case "SPR_VAL_OPR" '"Справок о валютных операциях"
                sDocName = "Справок о валютных операциях"
            Case "SPR_RUB" '"Справок о поступлении валюты Российской Федерации"
                sDocName = "Справок о поступлении валюты Российской Федерации"
            Case Else
                MsgBox("Нет обработки для таблицы " + sNameTable + " в функции WriteTotalForDoc", MsgBoxStyle.Information, "Сообщение для программистов")
                Exit Sub
        End Select

        WriteLine(sw)
        If intALL > 0 Then
            WriteRow(sw, "Всего обработано " + sDocName + " - " + intALL.ToString())
            WriteTab(sw)
            WriteRow(sw, "без ошибок - " + vbTab + vbTab + intOK.ToString())
            WriteTab(sw)
            WriteRow(sw, "с ошибками - " + vbTab + vbTab + intBAD.ToString())
        End If
        WriteEnter(sw)
    End Sub

    ''' <summary>
    ''' Writes the run's grand totals between star lines, or nothing when intALL is zero or
    ''' negative.
    ''' </summary>
    Private Sub WriteEndProtokol(ByVal intALL As Integer, _
                                      ByVal intOK As Integer, _
                                      ByVal intBAD As Integer)

        If intALL > 0 Then

            WriteLineStar(sw)
            WriteRow(sw, "Всего обработано записей - " + vbTab + intALL.ToString())
            WriteTab(sw)
            WriteRow(sw, "без ошибок - " + vbTab + vbTab + intOK.ToString())
            WriteTab(sw)
            WriteRow(sw, "с ошибками - " + vbTab + vbTab + intBAD.ToString())
            WriteLineStar(sw)
        End If

    End Sub


    ''' <summary>
    ''' Writes the end time, labelled as a check or as a load by OnlyCheck, then closes the writer
    ''' before its stream. Closing the StreamWriter flushes its buffered text, so the file is
    ''' complete only after this call. Every exception is swallowed, including a writer that was
    ''' never opened.
    ''' </summary>
    Private Sub CloseProtokol(ByVal OnlyCheck As Boolean)
        Try
            WriteLine(sw)
            If OnlyCheck Then
                WriteRow(sw, "Конец проверки    : " + Format(Now, "dd.MM.yyyy HH:mm:ss"))
            Else
                WriteRow(sw, "Конец загрузки    : " + Format(Now, "dd.MM.yyyy HH:mm:ss"))
            End If
            WriteLine(sw)

            sw.Close()
            fsw.Close()
        Catch ex As Exception
        End Try
    End Sub

    'ПРОТОКОЛ
    Private Sub btnProt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProt.Click

        OpenProtokol()

    End Sub

    ''' <summary>
    ''' Uses the name from the last StartWriteProtokol call. The path is wrapped in Chr(34) quotes
    ''' so that spaces survive the Shell command line. NormalNoFocus leaves the focus on this form.
    ''' </summary>
    Private Sub OpenProtokol()

        If Not IO.File.Exists(strProtokolFileName.Trim()) Then
            Common.MsgError("Не найден файл протокола " + vbNewLine + strProtokolFileName.Trim().ToString(), "Сообщение об ошибке")
            Exit Sub
        End If

        Try
            Shell("notepad.exe" + " " + Chr(34) + strProtokolFileName + Chr(34), AppWinStyle.NormalNoFocus)
        Catch ex As Exception
            Common.MsgError("Ошибка при открытии файла: " + strProtokolFileName + vbNewLine + ex.Message.ToString(), "Сообщение об ошибке")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Paint, Navigate and CurrentCellChanged all reselect the current row, so the whole row stays
    ''' highlighted after redraws and moves.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        If GridDoc.CurrentRowIndex >= 0 Then
            GridDoc.Select(GridDoc.CurrentRowIndex)
        End If
    End Sub


    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        ' Shows position over total, for example "3 / 10" on the third row. With GridDocCount zero
        ' it shows "0 / 0" whatever CurrentRowIndex holds.
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString()) + " / " + GridDocCount.ToString()
        If GridDoc.CurrentRowIndex >= 0 Then
            GridDoc.Select(GridDoc.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' These table codes are the same ones the WriteTotal methods map to names.
    ''' </summary>
    Private Sub btnShowSPR_CONFIRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSPR_CONFIRM.Click
        FillGrid_SPR("Справки о подтверждающих документах", "SPR_CONFIRM")
    End Sub

    Private Sub btnShowPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowPS.Click
        FillGrid_SPR("Паспорта сделок", "PS")
    End Sub

    ''' <summary>
    ''' Drops one trailing backslash before checking the folder with Dir, so "C:\Prot\" is looked up
    ''' as "C:\Prot". A non-empty Dir result means the folder exists and becomes the dialog's
    ''' starting folder. Errors are ignored, so the dialog opens anyway.
    ''' </summary>
    Private Sub BtnFolderProtokol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderProtokol.Click
        Dim strpath As String = tbPathProtocol.Text.Trim()
        If strpath.Length > 0 Then
            If strpath.Substring(strpath.Length - 1, 1) = "\" Then
                strpath = strpath.Substring(0, strpath.Length - 1)
            End If
            Try
                If Dir(strpath, vbDirectory).Trim().Length <> 0 Then 'если папка существует
                    FolderBrowserDialog1.SelectedPath = strpath
                End If
            Catch ex As Exception
            End Try
        End If


        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathProtocol.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnControl.Click
        CkeckBeforLoad(True)
    End Sub

    ''' <summary>
    ''' Saves the Word-files folder under section PATHWORKDIR, key PathToLoadWord of
    ''' gBCCASSETFileName, but only when it is non-blank. Errors are ignored, so saving can never
    ''' stop the form from closing.
    ''' </summary>
    Private Sub FrmLoadWord_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try

            If tbPathToWordFiles.Text.Trim().Length > 0 Then
                SetPrivateIni("PATHWORKDIR", "PathToLoadWord", tbPathToWordFiles.Text.Trim(), gBCCASSETFileName)
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub FrmLoadWord_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
    End Sub

    Private Sub GridDoc_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles GridDoc.Navigate
        If GridDoc.CurrentRowIndex >= 0 Then
            GridDoc.Select(GridDoc.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Hit-tests the mouse position so that only a click on column 0 of a data row toggles
    ''' selection; the toggle itself acts on CurrentRowIndex.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click

        Dim sr As Point = GridDoc.PointToClient(Control.MousePosition)
        Dim hti As DataGrid.HitTestInfo = GridDoc.HitTest(sr)
        If hti.Row >= 0 And hti.Column = 0 Then

            ' A row qualifies when ERROR is exactly "Контроль пройден" or VERSION is "4.0". Plain
            ' Or evaluates both cells.
            If GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, ("ERROR"))).ToString() = "Контроль пройден" _
            Or GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, ("VERSION"))).ToString() = "4.0" Then

                ' OrElse and AndAlso make each prompt appear only when needed. A passed row with a
                ' True PR_CHECK_DATE toggles silently. A VERSION 4.0 row that failed control and
                ' has PR_CHECK_DATE False asks twice, and Cancel on the first prompt skips the
                ' second and the toggle. Since Not binds looser than =, the date test passes when
                ' PR_CHECK_DATE is not False.
                If (GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, ("ERROR"))).ToString().Trim() = "Контроль пройден" OrElse _
                    MsgBox("Документ не прошел форматно-логический контроль у Клиента Банка." + vbCrLf + "Продолжить выбор файл?", MsgBoxStyle.OkCancel, Text) <> MsgBoxResult.Cancel) AndAlso _
                    (Not GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, ("PR_CHECK_DATE"))) = False OrElse MsgBox("Дата последней коррекции файла отличается от даты последней проверки файла более чем на минуту." + vbCrLf + "Продолжить выбор файл?", MsgBoxStyle.OkCancel, Text) <> MsgBoxResult.Cancel) Then
                    'Был выбор - поменяем его
                    GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, ("SELECT_FLAG"))) = Not CBool(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, ("SELECT_FLAG"))))
                End If
            Else
                MsgBox("Документ не прошел форматно-логический контроль у Клиента Банка.", MsgBoxStyle.Information, Text)
            End If


        End If
    End Sub

    ''' <summary>
    ''' Opens the current row's FileName through ShowByViewerFromReestr, skipping rows whose name is
    ''' blank.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, ("FileName"))).ToString().Trim().Length > 0 Then
            ShowByViewerFromReestr(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, ("FileName"))).ToString(), Me.Handle, False)
        End If
    End Sub

    ''' <summary>
    ''' Cleans text read from a Word document; str itself is left unchanged. VB Trim removes only
    ''' spaces, so the space before a CR survives: " ab " + vbCr + Chr(7) gives "ab ". With
    ''' prFieldInTable the last character is also cut and the rest trimmed, so "ab" + vbCr + Chr(7)
    ''' gives "a". An empty result stays empty.
    ''' </summary>
    Public Function DeleteSystemSymbol(ByRef str As String, Optional ByVal prFieldInTable As Boolean = False) As String
        Dim strTEXT As String = Trim(str)
        strTEXT = Replace(strTEXT, vbCr, "")
        strTEXT = Replace(strTEXT, vbLf, "")
        strTEXT = Replace(strTEXT, vbTab, "")
        strTEXT = Replace(strTEXT, Chr(7), "")

        If prFieldInTable = True AndAlso Len(strTEXT) > 0 Then
            DeleteSystemSymbol = Trim(Mid(strTEXT, 1, Len(strTEXT) - 1))
        Else
            DeleteSystemSymbol = strTEXT
        End If
    End Function

   

    Private Sub btnTunerPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerPS.Click
        Dim f As New FrmTunerPSLoad
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each document check box clears the others when checked, so at most one is on.
    ''' </summary>
    Private Sub ChkSPR_CONFIRM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSPR_CONFIRM.CheckedChanged
        If ChkSPR_CONFIRM.Checked Then
            UnCheckOtherDoc(ChkSPR_CONFIRM.Name)
        End If
    End Sub

    ''' <summary>
    ''' Looks only at direct children of GbXmlContent whose type is exactly CheckBox; subclasses are
    ''' not matched. Unchecking the others raises their CheckedChanged with Checked False, which
    ''' does nothing, so there is no recursion.
    ''' </summary>
    Private Sub UnCheckOtherDoc(ByVal Name As String)
        For i As Integer = 0 To GbXmlContent.Controls.Count - 1
            If GbXmlContent.Controls.Item(i).GetType() Is GetType(CheckBox) Then
                If CType(GbXmlContent.Controls.Item(i), CheckBox).Name = Name Then
                    'продолжим
                Else
                    CType(GbXmlContent.Controls.Item(i), CheckBox).Checked = False
                End If
            End If
        Next
    End Sub

    Private Sub ChkPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPS.CheckedChanged
        If ChkPS.Checked Then
            UnCheckOtherDoc(ChkPS.Name)
        End If
    End Sub

    Private Sub btnTunerSPR_CONFIRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerSPR_CONFIRM.Click
        Dim f As New FrmTunerSpr_ConfirmLoad
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns True when both values fall on the same day and their times differ by at most 60
    ''' seconds. Both values are reduced to yyyyMMdd and HHmmss strings, and each time becomes
    ''' seconds since midnight. Values on either side of midnight always fail, because their dates
    ''' differ.
    ''' </summary>
    Private Function CheckEqualsDateCheckAndDateLastWrite(ByVal sDate1 As String, ByVal sTime1 As String, ByVal Date2 As Date) As Boolean
        Dim sDate2 As String = ""
        Dim sTime2 As String = ""

        Dim bRetVal As Boolean = True

        sDate1 = FormatDateForYYYYMMDD(sDate1)
        sTime1 = FormatDateForHHMMSS(sTime1)

        Dim sDT2 As String = FormatDateForYYYYMMDDHHMMSS(Date2)
        sDate2 = sDT2.Substring(0, 8)
        sTime2 = sDT2.Substring(8, 6)

        If sDate1 <> sDate2 Then
            bRetVal = False
        Else
            Dim iTime1 As Integer = CInt(sTime1)
            Dim iTime2 As Integer = CInt(sTime2)
            ' For example, 120105 gives 12*3600 + 1*60 + 5 = 43265; against 120000 (43200) the
            ' difference is 65, so the result is False, while exactly 60 passes.
            iTime1 = (iTime1 \ 10000) * 3600 + ((iTime1 \ 100) Mod 100) * 60 + (iTime1 Mod 100)
            iTime2 = (iTime2 \ 10000) * 3600 + ((iTime2 \ 100) Mod 100) * 60 + (iTime2 Mod 100)
            If Math.Abs(iTime1 - iTime2) > 60 Then 'больше минуты не совпадают или еще по другому, разница между временем не должна превышать 60 секунд
                bRetVal = False
            End If
        End If

        Return bRetVal

    End Function

    ''' <summary>
    ''' Does nothing for a blank path; for a missing folder it moves focus to the browse button.
    ''' Otherwise the form is cleared before the folder is read again, so old rows do not mix with
    ''' new ones.
    ''' </summary>
    Private Sub btnRefrech_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefrech.Click
        If tbPathToWordFiles.Text.Trim().Length > 0 Then
            If Not Directory.Exists(tbPathToWordFiles.Text.Trim()) Then
                MsgBox("Указанный каталог с Word-файлами не найден.", MsgBoxStyle.Information, Text)
                BtnFolderWordFiles.Focus()
                Exit Sub
            End If
            ClearForm()
            CheckAndReadWordFiles()
        End If
    End Sub

    ''' <summary>
    ''' Enter is swallowed and focus moves away, which raises LostFocus below; that handler
    ''' validates the path and refreshes.
    ''' </summary>
    Private Sub tbPathToWordFiles_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToWordFiles.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            BtnFolderWordFiles.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Validates the Word folder, then requires a protocol folder before it refreshes. PerformClick
    ''' runs only when btnRefrech is enabled, and TextChanged enables it only for non-blank text.
    ''' </summary>
    Private Sub tbPathToWordFiles_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPathToWordFiles.LostFocus
        If tbPathToWordFiles.Text.Trim().Length > 0 Then
            If Not Directory.Exists(tbPathToWordFiles.Text.Trim()) Then
                MsgBox("Указанный каталог с Word-файлами не найден.", MsgBoxStyle.Information, Text)
                tbPathToWordFiles.Focus()
                Exit Sub
            Else
                If tbPathProtocol.Text.Trim().Length = 0 Then
                    MsgBox("Укажите путь к каталогу для протокола.", MsgBoxStyle.Information, Text)
                    BtnFolderProtokol.Focus()
                    Exit Sub
                Else
                    btnRefrech.Focus()
                    If btnRefrech.Enabled Then btnRefrech.PerformClick()
                End If
            End If
        End If
    End Sub

    Private Sub tbPathToWordFiles_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPathToWordFiles.TextChanged
        If tbPathToWordFiles.Text.Trim().Length > 0 Then
            btnRefrech.Enabled = True
        Else
            btnRefrech.Enabled = False
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        btnRefrech.Focus()
        If btnRefrech.Enabled Then btnRefrech.PerformClick()
    End Sub

    Private Sub btnShowSPR_VAL_OPR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSPR_VAL_OPR.Click
        FillGrid_SPR("Справки о валютных операциях", "SPR_VAL_OPR")
    End Sub

    Private Sub btnTunerSPR_VAL_OPR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerSPR_VAL_OPR.Click
        Dim f As New FrmTunerSpr_Val_OprLoad
        f.ShowDialog()
    End Sub

    Private Sub btnShowSPR_RUB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSPR_RUB.Click
        FillGrid_SPR("Справки о поступлении валюты Российской Федерации", "SPR_RUB")
    End Sub

    Private Sub btnTunerSPR_RUB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerSPR_RUB.Click
        Dim f As New FrmTunerSpr_RubLoad
        f.ShowDialog()
    End Sub

    Private Sub ChkSPR_VAL_OPR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSPR_VAL_OPR.CheckedChanged
        If ChkSPR_VAL_OPR.Checked Then
            UnCheckOtherDoc(ChkSPR_VAL_OPR.Name)
        End If
    End Sub

    Private Sub ChkSPR_RUB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSPR_RUB.CheckedChanged
        If ChkSPR_RUB.Checked Then
            UnCheckOtherDoc(ChkSPR_RUB.Name)
        End If
    End Sub

    ''' <summary>
    ''' Passes "WORD" to the general tuner form through Tag before showing it modally.
    ''' </summary>
    Private Sub btnTuner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTuner.Click
        Dim f As New FrmLoadTuner
        f.Tag = "WORD"
        f.ShowDialog()
    End Sub
End Class

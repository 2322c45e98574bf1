' Lets the user pick a resident and its PS entries, set the export options and folders, and writes
' a text protocol of the export. Selecting a resident in cmbResidents calls FillListPS, which
' fills cmbPS together with the parallel id array aListPS. The same handler then loads INN, telex
' and path data, picks the output folder and proposes an XML file name. The rbAll, rbSelectPS and
' cmbByPart handlers keep the option controls consistent with each other. StartWriteProtokol or
' StartWriteProtokol_By_Part opens the shared FSW/SW pair, the Write* helpers write through SW,
' and CloseProtokol stamps the end time and closes both.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Sec
Imports BCCAS.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Text

Partial Public Class FrmSELNEZO_EXPORT
    Inherits System.Windows.Forms.Form

    ' Заполнение cmbPS значениями в зависимости от расчетного счета выбранного в cmbResidents_SelectedIndexChanged
    Private Sub FillListPS(ByVal intRESIDENT_ID As Integer)
        ' Rebuilds cmbPS and aListPS in step, so combo item i shows N_PS of row i and aListPS(i)
        ' holds that row's PS_ID. A combo index can therefore be used directly as an index into
        ' aListPS. gConString is opened here and closed in Finally, even on error.
        Dim DS_SELECT_PS As New DataSet()
        cmbPS.Items.Clear()
        ' With no rows, aListPS is left as one element holding 0, not as an empty array.
        ReDim aListPS(0)
        Try
            gConString.Open()
            ' Both ids are integers, formatted into the command text; TYPE is always 0 here.
            Dim DA_SELECT_PS As New SqlDataAdapter("EXECUTE PS_SELECT_EXPORT_TO_SELNEZO         @BANK_ID = " + gBANK_ID.ToString + ",         @RESIDENT_ID = " + intRESIDENT_ID.ToString + ",         @TYPE = 0", gConString)
            DA_SELECT_PS.SelectCommand.CommandTimeout = gCommandTimeout
            DA_SELECT_PS.Fill(DS_SELECT_PS)

            If DS_SELECT_PS.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To DS_SELECT_PS.Tables(0).Rows.Count - 1
                    cmbPS.Items.Add(DS_SELECT_PS.Tables(0).Rows(i)("N_PS"))
                    ' The array grows by one slot per row; for 3 rows it ends with indexes 0..2.
                    ReDim Preserve aListPS(0 To i)
                    aListPS(i) = CInt(DS_SELECT_PS.Tables(0).Rows(i)("PS_ID"))
                Next
                cmbPS.SelectedIndex = 0
            Else
                ' With no rows the selection is cleared rather than left pointing at an old item.
                cmbPS.SelectedIndex = -1
            End If
        Catch ex As System.Exception
            MsgError("Ошибка чтения информации из таблицы PS." + vbCrLf + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub
    Private Sub rbAll_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbAll.KeyDown
        ' Enter is swallowed here, but unlike rbSelectPS_KeyDown the focus does not move on.
        If e.KeyCode = Keys.Enter Then e.Handled = True 'проверка на дурня (сотрудники привыкли нажимать enter на clientform-ax)
    End Sub

    Private Sub rbSelectPS_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles rbSelectPS.KeyDown
        If e.KeyCode = Keys.Enter Then '          проверка на дурня (сотрудники привыкли нажимать enter на clientform-ax)
            e.Handled = True
            ' Moves forward through tab stops, including nested controls, and wraps past the last
            ' one.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True) 'перемещение фокуса по форме
        End If
    End Sub


    ''' <summary>
    ''' Runs both when rbAll becomes checked and when it is unchecked. When checked, the whole-data
    ''' options are unlocked and the PS group is locked. Index 1 of cmbByPart is the mode that uses
    ''' UpDownMaxCount; there chkFixDate is forced on and locked. When unchecked, all options are
    ''' reset, and setting cmbByPart to 0 also fires cmbByPart_SelectedIndexChanged if the index
    ''' changes.
    ''' </summary>
    Private Sub rbAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAll.CheckedChanged
        ' если выбрана передача по всем УК, то все чекбоксы доступны для выбора
        If rbAll.Checked Then
            LblAllInfo1.Enabled = True
            LblAllInfo2.Enabled = True
            chkOnlyChangeInf.Enabled = True
            chkStatPS.Enabled = True
            grpSelectPS.Enabled = False
            cmbByPart.Enabled = True
            If cmbByPart.SelectedIndex = 1 Then
                LblMaxCount.Enabled = True
                UpDownMaxCount.Enabled = True
                LblByPart.Visible = True
                chkFixDate.Enabled = False
                chkFixDate.Checked = True
            Else
                LblMaxCount.Enabled = False
                UpDownMaxCount.Enabled = False
                LblByPart.Visible = False
                chkFixDate.Enabled = True
                chkFixDate.Checked = False
            End If
        Else
            '           Чекбокс информация по ПС отключаем
            '           Чекбокс формирования по ПС отключаем

            LblAllInfo1.Enabled = False
            LblAllInfo2.Enabled = False
            chkOnlyChangeInf.Checked = False
            chkOnlyChangeInf.Enabled = False
            chkStatPS.Checked = False
            chkStatPS.Enabled = False
            grpSelectPS.Enabled = True
            cmbByPart.Enabled = False
            cmbByPart.SelectedIndex = 0
            LblMaxCount.Enabled = False
            UpDownMaxCount.Enabled = False
            LblByPart.Visible = False
            chkFixDate.Enabled = True
            chkFixDate.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The PS group is unlocked only when cmbPS has items. On uncheck only the two checkboxes are
    ''' re-enabled; the remaining controls are set by rbAll_CheckedChanged for the button that
    ''' became checked.
    ''' </summary>
    Private Sub rbSelectPS_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbSelectPS.CheckedChanged

        If rbSelectPS.Checked Then
            If cmbPS.Items.Count > 0 Then
                grpSelectPS.Enabled = True
            Else
                grpSelectPS.Enabled = False
            End If
            LblAllInfo1.Enabled = False
            LblAllInfo2.Enabled = False
            chkOnlyChangeInf.Checked = False
            chkOnlyChangeInf.Enabled = False
            chkStatPS.Checked = False
            chkStatPS.Enabled = False
            cmbByPart.Enabled = False
            cmbByPart.SelectedIndex = 0
            LblMaxCount.Enabled = False
            UpDownMaxCount.Enabled = False
            LblByPart.Visible = False
            chkFixDate.Enabled = True
            chkFixDate.Checked = False
        Else
            ' когда снимаем выделение с чекбокса "только по выбранным УК"
            chkOnlyChangeInf.Enabled = True
            chkStatPS.Enabled = True
        End If
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim strPathSELNEZO As String = ""

        ' Resident-dependent work runs only for a real selection; the PS-control and file-name
        ' steps below run in every case, using whatever cmbPS already holds.
        If Not (cmbResidents.SelectedIndex < 0) Then
            FillListPS(CInt(cmbResidents.SelectedValue))
            ReadResidentInfo(tbINN.Text, tbTELEX.Text, strPathSELNEZO)

            ' strPathSELNEZO starts empty, and Directory.Exists returns False for an empty string,
            ' so the general path is then tried.
            If System.IO.Directory.Exists(strPathSELNEZO) Then  'сохраняем XML в каталог бланка, загруженного из данного расчетного счета
                tbPath.Text = strPathSELNEZO.Trim
            Else  'если не найдено, то  сохраняем в общий для всех плательщиков путь, задающийся в настройках
                ' If neither folder exists, tbPath keeps its previous text.
                If System.IO.Directory.Exists(gPathToSELNEZO) Then
                    tbPath.Text = gPathToSELNEZO.Trim
                End If
            End If
            ' Ensures a trailing backslash, e.g. "C:\Out" becomes "C:\Out\", so a file name can be
            ' appended directly.
            If tbPath.Text.Trim.Length > 0 Then
                If tbPath.Text.Trim.Substring(tbPath.Text.Trim.Length - 1, 1) <> "\" Then
                    tbPath.Text = tbPath.Text & "\"
                End If
            End If
        End If

        If cmbPS.Items.Count > 0 Then
            rbSelectPS.Enabled = True
            grpSelectPS.Enabled = True
        Else
            rbSelectPS.Enabled = False
            grpSelectPS.Enabled = False
        End If
        If rbAll.Checked And cmbByPart.SelectedIndex = 1 Then
            ' The name takes characters 0-3 and 5-8 of gBankRegNumber, so gBankRegNumber must have
            ' at least 9 characters or Substring throws. For a value like "1234-5678" and INN
            ' 7701234567 this gives "12345678_7701234567_yyyyMMddЧЧММСС_№.obu", with the date
            ' filled in. "ЧЧММСС" and "№" stay as literal placeholder text.
            TxtXMLFileName.Text = gBankRegNumber.Substring(0, 4) & gBankRegNumber.Substring(5, 4) & "_" & tbINN.Text.Trim & "_" & Format(Now, "yyyyMMdd") & "ЧЧММСС_№" & ".obu"
        Else
            TxtXMLFileName.Text = gBankRegNumber.Substring(0, 4) & gBankRegNumber.Substring(5, 4) & "_" & tbINN.Text.Trim & "_" & Format(Now, "yyyyMMdd") & "ЧЧММСС" & ".obu"
        End If

    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFolderBrowser.Click
        ' The dialog result is ignored; Dispose raises Disposed, and FolderBrowserDialog_Disposed
        ' reads the chosen path there.
        FolderBrowserDialog.ShowDialog()
        FolderBrowserDialog.Dispose()
    End Sub

    Private Sub FolderBrowserDialog_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles FolderBrowserDialog.Disposed
        ' An empty SelectedPath, as after Cancel, leaves tbPath unchanged.
        If FolderBrowserDialog.SelectedPath.Trim.Length > 0 Then
            tbPath.Text = FolderBrowserDialog.SelectedPath
            If Len(tbPath.Text.Trim) > 0 Then
                If Not (tbPath.Text.Trim.Substring(tbPath.Text.Trim.Length - 1, 1) = "\") Then

                    tbPath.Text = tbPath.Text & "\"
                End If
            End If

            ' Clearing the path means a later Cancel does not re-apply this choice.
            FolderBrowserDialog.SelectedPath = ""
        End If
    End Sub

    ''' <summary>
    ''' Builds a 14-digit yyyyMMddHHmmss stamp on the 24-hour clock, e.g. 9:05:07 gives "090507" at
    ''' the end. This is the same result as Format(Now, "yyyyMMddHHmmss").
    ''' </summary>
    Private Function DateNowForNameFile() As String
        Dim strDateForNameFile As String
        Dim dtNow As DateTime = DateTime.Now
        Dim strYear As String = dtNow.Year.ToString.PadLeft(4, "0"c)
        Dim strMonth As String = dtNow.Month.ToString.PadLeft(2, "0"c)
        Dim strDay As String = dtNow.Day.ToString.PadLeft(2, "0"c)
        Dim strHour As String = dtNow.Hour.ToString.PadLeft(2, "0"c)
        Dim strMinute As String = dtNow.Minute.ToString.PadLeft(2, "0"c)
        Dim strSecond As String = dtNow.Second.ToString.PadLeft(2, "0"c)
        strDateForNameFile = strYear & strMonth & strDay & strHour & strMinute & strSecond
        Return strDateForNameFile
    End Function
    Private Sub StartWriteProtokol()
        Try
            ' An empty tbPathProtocol makes Substring(-1) throw; the Catch reports it, and SW is
            ' then not opened by this call.
            If (tbPathProtocol.Text.Trim.Substring(tbPathProtocol.Text.Trim.Length - 1, 1) <> "\") Then
                strProtokolFileName = tbPathProtocol.Text & "\Передача информации Клиенту Банка" & " (ИНН-" & tbINN.Text.Trim & ")_" & Format(dtFIX_DATETIME, "yyyyMMddHHmmss") & ".TXT"
            Else
                strProtokolFileName = tbPathProtocol.Text & "Передача информации Клиенту Банка" & "(ИНН-" & tbINN.Text.Trim & ")_" & Format(dtFIX_DATETIME, "yyyyMMddHHmmss") & ".TXT"
            End If
            ' FileMode.Create overwrites an existing file. The name depends only on the folder,
            ' INN and dtFIX_DATETIME to the second, so a repeat with the same values reuses the
            ' file. FSW and SW are form fields later closed by CloseProtokol; Encoding.Default is
            ' the system ANSI code page.
            FSW = New System.IO.FileStream(strProtokolFileName, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            SW = New System.IO.StreamWriter(FSW, System.Text.Encoding.Default)
            WriteRow(strProtokolFileName)
            WriteLine()
            WriteRow("Валютный контроль")
            WriteEnter()
            WriteRow("Протокол формирования XML-файла для передачи Клиенту Банка.")
            WriteRow("XML-файл      : " + tbPath.Text.Trim + strXmlFileName)
            WriteRow("Дата передачи : " + Format(dtFIX_DATETIME, "dd.MM.yyyy HH:mm:ss"))

            ' Each option row records the state of the controls at the moment the protocol starts.
            WriteRow("Состав передаваемой информации и дополнительные условия: " & IIf(rbAll.Checked, "Вся информация", "Информация по выбранному УК ( ПС )"))
            WriteRow("Только изменённая информация с момента последней передачи: " & IIf(chkOnlyChangeInf.Checked, "да", "нет"))
            WriteRow("Детальная статистика по УК ( ПС ): " & IIf(chkStatPS.Checked, "да", "нет"))

            WriteRow("Зафиксировать дату формирования файлов: " & IIf(chkFixDate.Checked, "да", "нет"))

            WriteLine()
            WriteEnter()
        Catch ex As System.Exception
            MsgError("Ошибка при подготовке протокола передачи: " + ex.Message.ToString, "Сообщение об ошибке")
        End Try

    End Sub

    ''' <summary>
    ''' Same file naming and stream setup as StartWriteProtokol. The header differs: it adds the
    ''' per-file record limit from UpDownMaxCount and shows the file mask ending in "№.obu". It also
    ''' ends without the extra blank line.
    ''' </summary>
    Private Sub StartWriteProtokol_By_Part()
        Try
            If (tbPathProtocol.Text.Trim.Substring(tbPathProtocol.Text.Trim.Length - 1, 1) <> "\") Then
                strProtokolFileName = tbPathProtocol.Text & "\Передача информации Клиенту Банка" & " (ИНН-" & tbINN.Text.Trim & ")_" & Format(dtFIX_DATETIME, "yyyyMMddHHmmss") & ".TXT"
            Else
                strProtokolFileName = tbPathProtocol.Text & "Передача информации Клиенту Банка" & "(ИНН-" & tbINN.Text.Trim & ")_" & Format(dtFIX_DATETIME, "yyyyMMddHHmmss") & ".TXT"
            End If
            FSW = New System.IO.FileStream(strProtokolFileName, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            SW = New System.IO.StreamWriter(FSW, System.Text.Encoding.Default)
            WriteRow(strProtokolFileName)
            WriteLine()
            WriteRow("Валютный контроль (АСВКБ)")
            WriteEnter()
            WriteRow("Протокол формирования XML-файлов для передачи Клиенту Банка.")
            WriteRow("(максимальное количество записей в одном файле: " + UpDownMaxCount.Text.Trim + ")")
            WriteRow("XML-файлы     : " + tbPath.Text.Trim + strXmlFileName + "№.obu")
            WriteRow("Дата передачи : " + Format(dtFIX_DATETIME, "dd.MM.yyyy HH:mm:ss"))

            WriteRow("Состав передаваемой информации и дополнительные условия: " & IIf(rbAll.Checked, "Вся информация", "Информация по выбранному УК ( ПС )"))
            WriteRow("Только изменённая информация с момента последней передачи: " & IIf(chkOnlyChangeInf.Checked, "да", "нет"))
            WriteRow("Детальная статистика по УК ( ПС ): " & IIf(chkStatPS.Checked, "да", "нет"))

            WriteRow("Зафиксировать дату формирования файлов: " & IIf(chkFixDate.Checked, "да", "нет"))

            WriteLine()
        Catch ex As System.Exception
            MsgError("Ошибка при подготовке протокола передачи: " + ex.Message.ToString, "Сообщение об ошибке")
        End Try

    End Sub

    ''' <summary>
    ''' All writers below go through SW, so they rely on a Start method having opened it first.
    ''' </summary>
    Private Sub WriteString(ByVal str As String)
        SW.Write(str)
    End Sub

    Private Sub WriteRow(ByVal str As String)
        SW.Write(str & vbCrLf)
    End Sub
    Private Sub WriteLine()
        SW.Write("----------------------------------------------------------------------------------" + vbCrLf)
    End Sub

    Private Sub WriteEnter()
        SW.Write(vbCrLf)
    End Sub
    Private Sub WriteEnter2()
        SW.Write(vbCrLf & vbCrLf)
    End Sub
    Private Sub WriteTab()
        SW.Write(ControlChars.Tab)
    End Sub
    ''' <summary>
    ''' Writes the message row, then the detail on its own line indented by one tab.
    ''' </summary>
    Private Sub WriteError(ByVal str As String, ByVal ex As String)
        WriteRow(str)
        WriteTab()
        WriteRow(ex)
    End Sub

    Private Sub CloseProtokol()
        Try
            ' The end stamp uses the current time, while the header uses dtFIX_DATETIME.
            WriteRow("Конец передачи : " + Format(Now, "dd.MM.yyyy HH:mm:ss"))
            WriteLine()
            ' Closing SW also closes the underlying FSW; the second Close is harmless. Any error
            ' here, including SW never having been opened, is swallowed.
            SW.Close()
            FSW.Close()
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Turns a DataSet cell into text: DBNull becomes the literal "NULL". Otherwise the value is
    ''' dispatched on the upper-cased full type name. Dates use FormatDateForDDdotMMdotYYYY, strings
    ''' go through FormatApostropheForSQL and then DeleteCRLF, and decimals use FormatSumForSQLLoad.
    ''' Guid and all other types use ToString. pDSItem is ByRef but is never assigned.
    ''' </summary>
    Private Function GetValueDSItem(ByRef pDSItem As Object) As String
        Dim Val As String = "NULL"
        If Not (IsDBNull(pDSItem)) Then
            Select Case pDSItem.GetType().ToString.Trim.ToUpper
                Case "System.DateTime".ToUpper
                    Val = FormatDateForDDdotMMdotYYYY(CDate(pDSItem))
                Case "System.String".ToUpper
                    Val = DeleteCRLF(FormatApostropheForSQL(pDSItem.ToString))
                Case "System.Decimal".ToUpper
                    Val = FormatSumForSQLLoad(pDSItem.ToString)
                Case "System.Guid".ToUpper
                    Val = pDSItem.ToString()
                Case Else
                    Val = pDSItem.ToString
            End Select
        End If
        Return Val
    End Function

    Private Sub cmbByPart_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbByPart.SelectedIndexChanged
        ' Same toggle rule as in rbAll_CheckedChanged: index 1 enables the max-count controls and
        ' forces chkFixDate on.
        If cmbByPart.SelectedIndex = 1 Then
            LblMaxCount.Enabled = True
            UpDownMaxCount.Enabled = True
            LblByPart.Visible = True
            chkFixDate.Enabled = False
            chkFixDate.Checked = True
        Else
            LblMaxCount.Enabled = False
            UpDownMaxCount.Enabled = False
            LblByPart.Visible = False
            chkFixDate.Enabled = True
            chkFixDate.Checked = False
        End If
        ' The "_№" suffix and plural labels apply only when rbAll is checked as well; under
        ' rbSelectPS, index 0 is enforced anyway.
        If rbAll.Checked And cmbByPart.SelectedIndex = 1 Then
            TxtXMLFileName.Text = gBankRegNumber.Substring(0, 4) & gBankRegNumber.Substring(5, 4) & "_" & tbINN.Text.Trim & "_" & Format(Now, "yyyyMMdd") & "ЧЧММСС_№" & ".obu"
            LblXMLFileName.Text = "Имя  XML-файлов"
            LblPath.Text = "Каталог для  XML-файлов"
        Else
            TxtXMLFileName.Text = gBankRegNumber.Substring(0, 4) & gBankRegNumber.Substring(5, 4) & "_" & tbINN.Text.Trim & "_" & Format(Now, "yyyyMMdd") & "ЧЧММСС" & ".obu"
            LblXMLFileName.Text = "Имя  XML-файла"
            LblPath.Text = "Каталог для  XML-файла"
        End If
    End Sub

    Private Sub BtnFolderBrowserProtocol_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowserProtocol.Click
        FolderBrowserDialog2.ShowDialog()
        ' Same Dispose-then-Disposed pattern as BtnFolderBrowser_Click, here for the protocol
        ' folder.
        FolderBrowserDialog2.Dispose()
    End Sub

    Private Sub FolderBrowserDialog2_Disposed(sender As Object, e As EventArgs) Handles FolderBrowserDialog2.Disposed
        ' Cancel with nothing chosen leaves tbPathProtocol unchanged; a chosen path gets a
        ' trailing backslash.
        If FolderBrowserDialog2.SelectedPath.Trim.Length > 0 Then
            tbPathProtocol.Text = FolderBrowserDialog2.SelectedPath
            If Len(tbPathProtocol.Text.Trim) > 0 Then
                If Not (tbPathProtocol.Text.Trim.Substring(tbPathProtocol.Text.Trim.Length - 1, 1) = "\") Then

                    tbPathProtocol.Text = tbPathProtocol.Text & "\"
                End If
            End If

            FolderBrowserDialog2.SelectedPath = ""
        End If
    End Sub
End Class

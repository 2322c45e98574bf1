' Handles this form's Enter-key navigation, date entry, folder choice, output-file settings and
' grid counter. The details button opens the settings dialog as a modal window. Only if that
' dialog left its shared save flag True does ReadTunerFileName_DETAILS reread the file-name layout
' from the settings file into the shared structure, falling back to a built-in 13-item layout when
' no items are stored. Ten of the twelve Enter handlers move to the next tab stop and two jump to
' a fixed control, and the two day fields refuse values of zero or less when focus leaves them.
' Date text is filtered on each change and formatted when focus leaves, and the grid's current row
' drives the position and name labels.
Partial Public Class FrmUVED_ALL_173_19_1_SROK
    Inherits System.Windows.Forms.Form

#Region "Форма просмотра наименования файла выходных форм"

    ''' <summary>
    ''' форма работы с наименованием файла УВЕДОМЛЕНИЯ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn173_Details_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn173_Details.Click

        ' ShowDialog does not dispose the form when it closes, which is why Dispose is called
        ' right after it.
        Dim frmTuner As New FrmTunerUVED_ALL_173_19_1_SROK_DETAILS

        ' The flag is Shared on the dialog class, so it is cleared first; otherwise a True left
        ' over from an earlier save would trigger a reload even when this run was cancelled.
        FrmTunerUVED_ALL_173_19_1_SROK_DETAILS.saveFlag_Update_OK = False

        frmTuner.ShowDialog()
        frmTuner.Dispose()

        'структуру запонянем новыми строками
        If FrmTunerUVED_ALL_173_19_1_SROK_DETAILS.saveFlag_Update_OK Then
            ' The structure is reloaded only after a confirmed save; the Boolean result is not
            ' used here, and read errors have already been shown by the reader itself.
            ReadTunerFileName_DETAILS()
        End If
    End Sub
    ''' <summary>
    ''' чтение из файла настроек и заполнение структуры для наименования файла УВЕДОМЛЕНИЯ
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ReadTunerFileName_DETAILS() As Boolean
        ' Returns True unless reading throws; on failure the structure is left partly filled and
        ' the built-in defaults below are not applied.
        Dim res As Boolean = True
        Dim index As Integer = 0
        Dim Value As String = ""

        ' Every field is cleared first, so a key missing from the settings file leaves an empty or
        ' zero value instead of one from a previous read. The arrays restart with a single element
        ' (UBound 0), which later means that nothing was read.
        ReDim structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(0)
        ReDim structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(0)

        structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText1 = ""
        structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText2 = ""
        structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText3 = ""
        structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText4 = ""
        structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText5 = ""
        structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText6 = ""
        structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText7 = ""
        structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FORMAT_CURRENT_DATE = 0
        structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FORMAT_D_OZHID = 0
        structFileNameUVED_ALL_173_19_1_SROK_DETAILS.INN = ""
        structFileNameUVED_ALL_173_19_1_SROK_DETAILS.NAMER = ""

        Try


            ' Reads item pairs for indices 0 to 100 and stops at the first index whose name or
            ' check flag is blank. Each stored item grows the array to index+1, so one empty slot
            ' always trails the last item: three items read give UBound 3.
            For index = 0 To 100
                Value = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_ITEM_NAME" & index.ToString.Trim, gBCCASSETFileName)
                If Value.Trim.Length > 0 Then
                    ReDim Preserve structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(index + 1)
                    structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(index) = Value.Trim
                Else
                    Exit For
                End If

                ' The flag is read only after its name has been stored; if the flag is blank, the
                ' loop exits with ITEM_NAME one element longer than ITEM_CHEKED.
                Value = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_ITEM_CHEKED" & index.ToString.Trim, gBCCASSETFileName)

                If Value.Trim.Length > 0 Then
                    ReDim Preserve structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(index + 1)
                    ' Only the exact text "1" counts as checked; any other non-blank text, such as
                    ' "0", gives False.
                    structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(index) = CBool(IIf(Value.Trim = "1", True, False))
                Else
                    Exit For
                End If
            Next

            ' Free texts are kept as read, untrimmed and possibly empty, unlike NAMER below, which
            ' is trimmed and only replaced when not blank.
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText1 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT1", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText2 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT2", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText3 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT3", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText4 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT4", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText5 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT5", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText6 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT6", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText7 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT7", gBCCASSETFileName)

            ' The format codes stay 0 when blank; non-numeric text makes Convert.ToInt32 throw,
            ' which lands in the Catch and returns False.
            Value = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If Value.Trim.Length > 0 Then structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FORMAT_CURRENT_DATE = Convert.ToInt32(Value.Trim)

            Value = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FORMAT_D_OZHID", gBCCASSETFileName)
            If Value.Trim.Length > 0 Then structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FORMAT_D_OZHID = Convert.ToInt32(Value.Trim)

            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.INN = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_INN", gBCCASSETFileName)

            Value = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_NAMER_TEXT", gBCCASSETFileName)
            If Value.Trim.Length > 0 Then structFileNameUVED_ALL_173_19_1_SROK_DETAILS.NAMER = Value.Trim

        Catch ex As Exception
            res = False
            MsgError("Ошибка при чтении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            Return res
        End Try

        ' UBound still 0 means the first name key was blank and no item was stored, so the
        ' built-in layout is used. Thirteen items fill indices 0 to 12, and the arrays are sized
        ' 14 to keep the same trailing empty slot that the loop leaves.
        If UBound(structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME) = 0 Then
            ReDim structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(13)
            ReDim structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(13)

            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(0) = "Произвольный текст 1"
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(0) = True
            ' Each default item that uses a free text or a format code gets its value set right
            ' next to it; the remaining items carry only a name and a check state.
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText1 = "ПОДРАС"

            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(1) = "Текущая дата"
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(1) = True
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FORMAT_CURRENT_DATE = 0

            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(2) = "Произвольный текст 2"
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(2) = True
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText2 = "_"

            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(3) = "Ожидаемый срок"
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(3) = True
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FORMAT_D_OZHID = 0

            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(4) = "Произвольный текст 3"
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(4) = True
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText3 = "_"

            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(5) = "Код валюты контракта"
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(5) = True

            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(6) = "Произвольный текст 4"
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(6) = True
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText4 = "_"

            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(7) = "ИНН Клиента Банка"
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(7) = True

            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(8) = "Произвольный текст 5"
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(8) = True
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText5 = "_"

            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(9) = "УНК"
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(9) = True

            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(10) = "Краткое наименование Клиента Банка"
            ' The last three items keep their place in the order but start unchecked.
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(10) = False

            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(11) = "Произвольный текст 6"
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(11) = False

            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(12) = "Произвольный текст 7"
            structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(12) = False
        End If

        Return res
    End Function

#End Region

#Region "Форма выбора директории для сохранения"

    ''' <summary>
    ''' обработка кнопки для выбора пути сохранения
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        ' The current path is pre-selected in the dialog only when it names an existing folder.
        Dim CurDir As String = TxtFilePath.Text.Trim

        If CurDir.Length > 0 Then
            ' A trailing backslash is dropped before the check, e.g. "C:\Out\" becomes "C:\Out".
            If CurDir.Substring(CurDir.Length - 1, 1) = "\" Then CurDir = CurDir.Substring(0, CurDir.Length - 1)
            Try
                ' Dir returns the folder's name when it exists and an empty string otherwise, and
                ' the nonzero length is used as True. If the path text makes Dir throw, the
                ' exception is ignored and the dialog opens with its previous path.
                If Dir(CurDir, FileAttribute.Directory).Trim.Length Then FolderBrowserDialog1.SelectedPath = CurDir
            Catch ex As Exception
            End Try
        End If

        ' Cancel leaves TxtFilePath unchanged.
        If Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TxtFilePath.Text = Me.FolderBrowserDialog1.SelectedPath
        End If

        FolderBrowserDialog1.Dispose()
    End Sub
#End Region

#Region "Обработка касаний клавиатуры"

    ''' <summary>
    ''' Enter is marked handled and focus moves forward to the next tab stop, wrapping after the
    ''' last control. The handlers below repeat this pattern, except where they name a fixed target.
    ''' </summary>
    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDATE_MAKE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtDOLGNOST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDOLGNOST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#End Region

#Region "Обработка дат"
    ''' <summary>
    ''' FormatInputDate runs once when editing ends, while FiltrInputDate below runs on every text
    ''' change.
    ''' </summary>
    Private Sub TxtDATE_MAKE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.LostFocus
        Call FormatInputDate(TxtDATE_MAKE, True)
    End Sub

    Private Sub TxtDATE_MAKE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.TextChanged
        Call FiltrInputDate(TxtDATE_MAKE)
    End Sub

#End Region

#Region "ПОИСК по комбоБокс  RESIDENT "

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' Passes the combo box, the name "RESIDENT" and DS_Residents to FindInCmb, which performs
        ' the search.
        FindInCmb(cmbResidents, True, True, "RESIDENT", DS_Residents)
    End Sub

#End Region

#Region "Помощь по шаблону"
    ''' <summary>
    ''' показать подсказки по шаблону
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnTunerHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerHelp.Click
        ' The help page is chosen by its file name and shown through ViewHelp.
        ViewHelp("TEMPLATE_UVED_ALL_173_19_1_SROK_181I.htm")
    End Sub
#End Region

#Region "Касание клавиатуры"

    Private Sub CmbStatusUved_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbStatusUved.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chk173_1_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chk173_1_1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chk173_1_2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chk173_1_2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnMonth_DATE_MAKE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE.Click
        Dim DATE_ As String = TxtDATE_MAKE.Text.Trim
        ' The current text of the date box is passed to FrmMonth when it opens.
        Dim monthForm = New FrmMonth(DATE_, False)
        monthForm.ShowDialog()
        ' An empty sDate keeps the existing text. A changed value raises TextChanged, so
        ' FiltrInputDate also runs on the picked date.
        TxtDATE_MAKE.Text = IIf(monthForm.sDate.Trim.Length > 0, monthForm.sDate.Trim, TxtDATE_MAKE.Text)
    End Sub

    Private Sub mskDays_S_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskDays_S.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter here goes straight to mskDays_PO instead of the next tab stop.
            mskDays_PO.Focus()
        End If
    End Sub

    Private Sub mskDays_S_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskDays_S.LostFocus
        ' AndAlso keeps CInt from running on empty text, so a blank field is allowed. A value of 0
        ' or less beeps, shows a warning and returns focus to this field.
        If mskDays_S.Text.Trim.Length > 0 AndAlso CInt(mskDays_S.Text) <= 0 Then
            Beep()
            MsgBox("Укажите значение больше 0.", MsgBoxStyle.Exclamation, Me.Text)
            mskDays_S.Focus()
        End If
    End Sub

    Private Sub mskDays_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskDays_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub mskDays_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskDays_PO.LostFocus
        ' Same rule as the start-day field: a blank field is allowed, and a value of zero or less
        ' sends focus back here.
        If mskDays_PO.Text.Trim.Length > 0 AndAlso CInt(mskDays_PO.Text) <= 0 Then
            Beep()
            MsgBox("Укажите значение больше 0.", MsgBoxStyle.Exclamation, Me.Text)
            mskDays_PO.Focus()
        End If
    End Sub

    Private Sub chk173_1_3_OSN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chk173_1_3_OSN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chk173_1_3_PROC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chk173_1_3_PROC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on this check box jumps to TxtFIO rather than to the next tab stop.
            TxtFIO.Focus()
        End If
    End Sub

#End Region

#Region "кнопки выгрузки в pdf"

    Private Sub chkboxToFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxToFile.CheckedChanged
        ' The DOC and PDF choices can be changed only while file output is checked; disabling them
        ' does not change which one is selected.
        rbtnDOC.Enabled = chkboxToFile.Checked
        rbtnPDF.Enabled = chkboxToFile.Checked
    End Sub

#End Region

#Region "Счётчик клиентов"
    Private Sub GridDoc_new_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        ' When there is no current row, both labels keep their previous text.
        If GridDoc.CurrentRow Is Nothing Then
        Else
            ' Shows a one-based position against GridDocCount: row index 4 with 10 rows gives "5 /
            ' 10". A count of 0 shows "0 / 0" and a blank name.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            LbNAMER.Text = IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
        End If
    End Sub

#End Region

End Class

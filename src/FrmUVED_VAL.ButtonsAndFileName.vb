' Handles the notification form's buttons and folder boxes, keeps the template and output folders
' in the settings file, and builds a file name for each grid row. ReadTunerFileName loads the
' file-name layout from INI keys into the shared structFileNameUVED_VAL, falling back to a
' built-in layout when none is stored. MakeFileNameUVED then walks that layout for one row of
' GridDoc. The tuner button reloads the layout only after the tuner dialog reports a save.
' CALC_D_CHECK asks a stored procedure for a control date, and the Closing handler deletes the
' preview folder.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Diagnostics.Process
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.DataSet
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Globalization.CultureInfo
Imports System.ComponentModel

Partial Public Class FrmUVED_VAL
    Inherits System.Windows.Forms.Form

#Region " Инициализация переменных формы "

    ''' <summary>
    ''' Resets every filter to its first or empty state, then calls btnSelect_Click directly so the
    ''' grid is reloaded with the cleared filters.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        ' An empty combo would throw on SelectedIndex = 0, so the reset runs only when it has
        ' items.
        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If

        Me.txtD_REFER_BEG.Text = ""
        Me.txtD_REFER_END.Text = ""
        ' Unlike cmbResidents, this combo is reset with no item check, so it is expected to hold
        ' at least one status entry.
        Me.CmbStatusUved.SelectedIndex = 0
        chkbBezPS.Checked = False
        chkbBezKODOP.Checked = False
        Me.btnSelect_Click(Me.btnSelect, System.EventArgs.Empty)

    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Preview()
    End Sub

    Private Sub btnTunerTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTunerTemplate.Click
        TunerTemplate()
    End Sub

    ''' <summary>
    ''' Opens the folder dialog at the folder typed in the box, if that folder exists, and copies
    ''' the chosen folder back into the box, which raises TextChanged.
    ''' </summary>
    Private Sub BtnFolderTemplateBrowser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderTemplateBrowser.Click

        Dim x As String = TxtTemplatePath.Text.Trim

        If x.Length > 0 Then

            ' The trailing backslash is removed, so "C:\T\" is passed as "C:\T".
            If x.Substring(x.Length - 1, 1) = "\" Then
                x = x.Substring(0, x.Length - 1)
            End If

            Try
                ' Dir with vbDirectory returns an empty string when nothing matches. Errors from a
                ' malformed path are swallowed, so the dialog just opens at its previous location.
                If Dir(x, vbDirectory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = x
                End If
            Catch ex As Exception
            End Try

        End If

        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            TxtTemplatePath.Text = FolderBrowserDialog1.SelectedPath
        End If

        FolderBrowserDialog1.Dispose()

    End Sub

    Private Sub btnRestoreTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestoreTemplate.Click
        RestoreTemplate()
    End Sub

    ''' <summary>
    ''' The tuner's saved flag is a shared member read through the type name. Clearing it before
    ''' ShowDialog means a stale True from an earlier session cannot trigger a reload.
    ''' </summary>
    Private Sub btnTunerFileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerFileName.Click

        Dim x As New FrmTunerUVED_VAL

        FrmTunerUVED_VAL.saveFlag_Update_OK = False

        x.ShowDialog()

        ' The file-name layout is re-read from the settings file only when the tuner saved its
        ' changes; a cancelled dialog leaves the current layout as it is.
        If FrmTunerUVED_VAL.saveFlag_Update_OK Then
            ReadTunerFileName()
        End If

    End Sub

    ''' <summary>
    ''' The buttons are disabled and gPathTemplate is cleared before any check. They become usable
    ''' again only if the folder exists, the path is stored and the template file is in place.
    ''' </summary>
    Private Sub TxtTemplatePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemplatePath.TextChanged

        Me.btnTunerTemplate.Enabled = False
        Me.btnRestoreTemplate.Enabled = False

        gPathTemplate = ""

        ' While the box has focus the text may be a partial path, so the check waits for Validated.
        If sender IsNot Nothing AndAlso TxtTemplatePath.Focused Then Exit Sub

        ' A blank box or a folder that does not exist leaves gPathTemplate empty and both template
        ' buttons disabled.
        If Me.TxtTemplatePath.Text.Trim.Length > 0 Then
            If System.IO.Directory.Exists(Me.TxtTemplatePath.Text.Trim) Then

                Dim sss As String = "Ошибка записи информации в файл " & vbCrLf & gBCCASSETFileName

                Try
                    ' If this call throws, the handler stops before gPathTemplate is set, so the
                    ' buttons stay disabled.
                    VK.SetPath(False, "PathTemplate", Me.TxtTemplatePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(sss & vbCrLf & ex.ToString, vbExclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try

                gPathTemplate = Me.TxtTemplatePath.Text.Trim
                ' The trailing backslash is stripped so that appending
                ' "\TEMPLATE_UVED_VAL_181I.DOC" does not give a doubled separator.
                If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
                    gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
                End If

                ' An existing template in the chosen folder is kept. Only a missing one is seeded
                ' from the copy in the application folder.
                If Not IO.File.Exists(gPathTemplate & "\TEMPLATE_UVED_VAL_181I.DOC") Then
                    Try
                        FileCopy(gAppBCCASPath & "\TEMPLATE_UVED_VAL_181I.DOC", gPathTemplate & "\TEMPLATE_UVED_VAL_181I.DOC")
                    Catch ex As Exception
                        Beep()
                        MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & gAppBCCASPath & "\TEMPLATE_UVED_VAL_181I.DOC" & vbCrLf & "в каталог с шаблонами в файл " & vbCrLf & gPathTemplate & "\TEMPLATE_UVED_VAL_181I.DOC" & vbCrLf & ex.ToString, vbExclamation, "Сообщение об ошибке")
                        Exit Sub
                    End Try
                End If

                Me.btnTunerTemplate.Enabled = True
                Me.btnRestoreTemplate.Enabled = True

            End If
        End If

    End Sub

    ''' <summary>
    ''' Passing Nothing as sender skips the focus guard in TextChanged, so the full check runs once
    ''' the user leaves the box.
    ''' </summary>
    Private Sub TxtTemplatePath_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTemplatePath.Validated
        TxtTemplatePath_TextChanged(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Has no focus guard, so it runs on every keystroke. gPathLetters is set only when the typed
    ''' text is an existing folder and the path was stored without error.
    ''' </summary>
    Private Sub TxtFilePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFilePath.TextChanged

        gPathLetters = ""

        If Me.TxtFilePath.Text.Trim.Length > 0 Then
            If System.IO.Directory.Exists(Me.TxtFilePath.Text.Trim) Then

                Dim sss As String = "Ошибка записи информации в файл " & vbCrLf & gBCCASSETFileName

                Try
                    VK.SetPath(False, "PathLetters", Me.TxtFilePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(sss & vbCrLf & ex.ToString, vbExclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try

                ' The trailing backslash is kept as typed here, unlike gPathTemplate.
                gPathLetters = Me.TxtFilePath.Text.Trim
            End If
        End If

    End Sub

    Private Sub btnShowJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowJournal.Click

        Dim x As New FrmUVED_VAL_LOG

        x.ShowDialog()

        ' Reloads the grid after the journal window closes, so changes made there appear in the
        ' list.
        btnSelect_Click(sender, System.EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Deletes the preview folder with all its contents when the form closes. Any error is
    ''' swallowed so it cannot stop the form from closing.
    ''' </summary>
    Private Sub FrmUVED_VAL_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If strDirPreview.Trim.Length > 0 Then
            Try
                If System.IO.Directory.Exists(strDirPreview.Trim) Then
                    System.IO.Directory.Delete(strDirPreview.Trim, True)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns False only if reading or converting a setting throws. In that case the fixed
    ''' defaults set at the top are kept and the built-in layout below is skipped.
    ''' </summary>
    Private Function ReadTunerFileName() As Boolean

        Dim x As Boolean = True

        Dim indItem As Integer = 0
        Dim strBuf As String = ""

        ' Both arrays start with one slot, so UBound 0 means no items were read. The check after
        ' the Try relies on this to decide whether to apply the built-in layout.
        ReDim structFileNameUVED_VAL.ITEM_NAME(0)
        ReDim structFileNameUVED_VAL.ITEM_CHEKED(0)
        structFileNameUVED_VAL.FreeText1 = ""
        structFileNameUVED_VAL.FreeText2 = ""
        structFileNameUVED_VAL.FreeText3 = ""
        structFileNameUVED_VAL.FreeText4 = ""
        structFileNameUVED_VAL.FreeText5 = ""
        structFileNameUVED_VAL.FreeText6 = ""
        structFileNameUVED_VAL.FreeText7 = ""
        structFileNameUVED_VAL.PADL_NPP_CHEKED = True
        structFileNameUVED_VAL.NPP_COUNT_SYMBOLS = 5
        structFileNameUVED_VAL.FORMAT_D_REFER = 0
        structFileNameUVED_VAL.FORMAT_CURRENT_DATE = 0
        structFileNameUVED_VAL.BASE_NUMBER = ""
        structFileNameUVED_VAL.INN = ""
        structFileNameUVED_VAL.NAMER = ""
        structFileNameUVED_VAL.E_MAIL = ""

        Try
            indItem = 0

            ' Reads pairs UVED_VAL_ITEM_NAMEn and UVED_VAL_ITEM_CHEKEDn for n = 0, 1, 2... and
            ' stops at the first blank value. After reading items 0..2, ITEM_NAME has UBound 3 and
            ' slot 3 is spare.
            Do
                strBuf = GetPrivateIni(gAppName, "UVED_VAL_ITEM_NAME" & indItem.ToString.Trim, gBCCASSETFileName)
                If strBuf.Trim.Length <= 0 Then
                    Exit Do
                End If
                ' Each array is kept one slot longer than the count read. MakeFileNameUVED loops
                ' only to UBound - 1, so the spare slot is never used.
                ReDim Preserve structFileNameUVED_VAL.ITEM_NAME(0 To indItem + 1)
                structFileNameUVED_VAL.ITEM_NAME(indItem) = strBuf.Trim

                strBuf = GetPrivateIni(gAppName, "UVED_VAL_ITEM_CHEKED" & indItem.ToString.Trim, gBCCASSETFileName)
                ' If the name at index k exists but its flag does not, ITEM_NAME reaches UBound
                ' k+1 while ITEM_CHEKED stays at k. ITEM_CHEKED(k) then keeps its default False,
                ' so item k is listed but unchecked.
                If strBuf.Trim.Length <= 0 Then
                    Exit Do
                End If
                ReDim Preserve structFileNameUVED_VAL.ITEM_CHEKED(0 To indItem + 1)
                structFileNameUVED_VAL.ITEM_CHEKED(indItem) = IIf(strBuf.Trim = "1", True, False)

                indItem += 1

                ' Caps the loop at 101 items (indices 0 to 100) even if the settings file has
                ' more.
                If indItem > 100 Then
                    Exit Do
                End If

            Loop

            structFileNameUVED_VAL.FreeText1 = GetPrivateIni(gAppName, "UVED_VAL_FREETEXT1", gBCCASSETFileName)
            structFileNameUVED_VAL.FreeText2 = GetPrivateIni(gAppName, "UVED_VAL_FREETEXT2", gBCCASSETFileName)
            structFileNameUVED_VAL.FreeText3 = GetPrivateIni(gAppName, "UVED_VAL_FREETEXT3", gBCCASSETFileName)
            structFileNameUVED_VAL.FreeText4 = GetPrivateIni(gAppName, "UVED_VAL_FREETEXT4", gBCCASSETFileName)
            structFileNameUVED_VAL.FreeText5 = GetPrivateIni(gAppName, "UVED_VAL_FREETEXT5", gBCCASSETFileName)
            structFileNameUVED_VAL.FreeText6 = GetPrivateIni(gAppName, "UVED_VAL_FREETEXT6", gBCCASSETFileName)
            structFileNameUVED_VAL.FreeText7 = GetPrivateIni(gAppName, "UVED_VAL_FREETEXT7", gBCCASSETFileName)

            strBuf = GetPrivateIni(gAppName, "UVED_VAL_PADL_NPP_CHEKED", gBCCASSETFileName)
            structFileNameUVED_VAL.PADL_NPP_CHEKED = IIf(strBuf.Trim = "1", True, False)

            strBuf = GetPrivateIni(gAppName, "UVED_VAL_NPP_COUNT_SYMBOLS", gBCCASSETFileName)
            If strBuf.Trim.Length > 0 Then
                ' Convert.ToInt32 throws on non-numeric text, which goes to the Catch, so the call
                ' returns False.
                structFileNameUVED_VAL.NPP_COUNT_SYMBOLS = Convert.ToInt32(strBuf.Trim)
            End If

            strBuf = GetPrivateIni(gAppName, "UVED_VAL_FORMAT_D_REFER", gBCCASSETFileName)
            If strBuf.Trim.Length > 0 Then
                structFileNameUVED_VAL.FORMAT_D_REFER = Convert.ToInt32(strBuf.Trim)
            End If

            strBuf = GetPrivateIni(gAppName, "UVED_VAL_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If strBuf.Trim.Length > 0 Then
                structFileNameUVED_VAL.FORMAT_CURRENT_DATE = Convert.ToInt32(strBuf.Trim)
            End If

            structFileNameUVED_VAL.BASE_NUMBER = GetPrivateIni(gAppName, "UVED_VAL_BASE_NUMBER", gBCCASSETFileName)

            structFileNameUVED_VAL.INN = GetPrivateIni(gAppName, "UVED_VAL_INN", gBCCASSETFileName)

            strBuf = GetPrivateIni(gAppName, "UVED_VAL_NAMER_TEXT", gBCCASSETFileName)
            ' A blank NAMER setting keeps the empty default set above.
            If strBuf.Trim.Length > 0 Then
                structFileNameUVED_VAL.NAMER = strBuf.Trim
            End If

            structFileNameUVED_VAL.E_MAIL = GetPrivateIni(gAppName, "UVED_VAL_E_MAIL", gBCCASSETFileName)

        Catch ex As Exception

            x = False
            MsgError("Ошибка при чтении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            GoTo 100

        End Try

        ' The built-in layout applies only when no items were stored. It also overwrites the free
        ' texts and formats that were read above.
        If UBound(structFileNameUVED_VAL.ITEM_NAME) = 0 Then

            ' Allocates 15 slots but fills only 0..13. Slot 14 is the spare slot, so
            ' MakeFileNameUVED walks items 0..13.
            ReDim structFileNameUVED_VAL.ITEM_NAME(0 To 15 - 1)
            ReDim structFileNameUVED_VAL.ITEM_CHEKED(0 To 15 - 1)

            structFileNameUVED_VAL.ITEM_NAME(0) = "Произвольный текст 1"
            structFileNameUVED_VAL.ITEM_CHEKED(0) = True
            structFileNameUVED_VAL.FreeText1 = "УВЕДОМЛЕНИЕ_ПИВ_"

            structFileNameUVED_VAL.ITEM_NAME(1) = "Текущая дата"
            structFileNameUVED_VAL.ITEM_CHEKED(1) = True
            structFileNameUVED_VAL.FORMAT_CURRENT_DATE = 0

            structFileNameUVED_VAL.ITEM_NAME(2) = "Произвольный текст 2"
            structFileNameUVED_VAL.ITEM_CHEKED(2) = True
            structFileNameUVED_VAL.FreeText2 = "_"

            structFileNameUVED_VAL.ITEM_NAME(3) = "ИНН Клиента Банка"
            structFileNameUVED_VAL.ITEM_CHEKED(3) = True

            structFileNameUVED_VAL.ITEM_NAME(4) = "Произвольный текст 3"
            structFileNameUVED_VAL.ITEM_CHEKED(4) = True
            structFileNameUVED_VAL.FreeText3 = "_"

            structFileNameUVED_VAL.ITEM_NAME(5) = "Номер платежа"
            structFileNameUVED_VAL.ITEM_CHEKED(5) = True
            structFileNameUVED_VAL.PADL_NPP_CHEKED = True
            structFileNameUVED_VAL.NPP_COUNT_SYMBOLS = 5

            structFileNameUVED_VAL.ITEM_NAME(6) = "Произвольный текст 4"
            structFileNameUVED_VAL.ITEM_CHEKED(6) = True
            structFileNameUVED_VAL.FreeText4 = "_"

            structFileNameUVED_VAL.ITEM_NAME(7) = "Дата платежа"
            structFileNameUVED_VAL.ITEM_CHEKED(7) = True
            structFileNameUVED_VAL.FORMAT_D_REFER = 0

            structFileNameUVED_VAL.ITEM_NAME(8) = "Базовый идентификатор Клиента Банка"
            structFileNameUVED_VAL.ITEM_CHEKED(8) = False

            structFileNameUVED_VAL.ITEM_NAME(9) = "Краткое наименование Клиента Банка"
            structFileNameUVED_VAL.ITEM_CHEKED(9) = False

            structFileNameUVED_VAL.ITEM_NAME(10) = "Произвольный текст 5"
            structFileNameUVED_VAL.ITEM_CHEKED(10) = False

            structFileNameUVED_VAL.ITEM_NAME(11) = "Произвольный текст 6"
            structFileNameUVED_VAL.ITEM_CHEKED(11) = False

            structFileNameUVED_VAL.ITEM_NAME(12) = "Произвольный текст 7"
            structFileNameUVED_VAL.ITEM_CHEKED(12) = False

            structFileNameUVED_VAL.ITEM_NAME(13) = "E-mail Клиента Банка"
            structFileNameUVED_VAL.ITEM_CHEKED(13) = False

        End If

100:

        Return x

    End Function

    ''' <summary>
    ''' Builds the name by walking the checked items in order and appending one piece for each. An
    ''' item whose name matches none of the labels below adds nothing. With the built-in layout, INN
    ''' "123", NPP "42" and 5-digit padding, the text reads FreeText1, then the current date, then
    ''' "_123_00042_", then the payment date.
    ''' </summary>
    Private Function MakeFileNameUVED(ByVal intRowIndex As Integer) As String

        Dim xFileName As String = ""

        Dim indItems As Integer = 0
        Dim strBuf As String = ""

        For indItems = 0 To UBound(structFileNameUVED_VAL.ITEM_NAME) - 1 Step 1
            If structFileNameUVED_VAL.ITEM_CHEKED(indItems) Then
                Select Case structFileNameUVED_VAL.ITEM_NAME(indItems)
                    Case "Базовый идентификатор Клиента Банка"

                        ' For the base identifier, INN and e-mail items, the row's own cell wins.
                        ' The value from the settings is used only when the cell is blank, and
                        ' nothing is added if both are blank.
                        If GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_VAL.BASE_NUMBER.Trim.Length > 0 Then
                                strBuf += structFileNameUVED_VAL.BASE_NUMBER.Trim
                            End If
                        Else
                            strBuf += GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
                        End If

                    Case "ИНН Клиента Банка"
                        If GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_VAL.INN.Trim.Length > 0 Then
                                strBuf += structFileNameUVED_VAL.INN.Trim
                            End If
                        Else
                            strBuf += GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
                        End If

                    Case "Номер платежа"
                        If Not structFileNameUVED_VAL.PADL_NPP_CHEKED Then
                            strBuf += GridDoc.Rows(intRowIndex).Cells("NPP").FormattedValue.ToString.Trim
                        Else
                            ' With padding on and NPP_COUNT_SYMBOLS = 5, "42" becomes "00042".
                            ' PadLeft never shortens, so "1234567" is kept whole.
                            strBuf += GridDoc.Rows(intRowIndex).Cells("NPP").FormattedValue.ToString.Trim.PadLeft(structFileNameUVED_VAL.NPP_COUNT_SYMBOLS, "0"c)
                        End If

                    Case "Дата платежа"
                        ' Codes 0 to 3 pick the date layout. Any other value in FORMAT_D_REFER
                        ' adds nothing for this item.
                        Select Case structFileNameUVED_VAL.FORMAT_D_REFER
                            Case 0
                                strBuf += FormatDateForYYYY_MM_DD(CType(GridDoc.Rows(intRowIndex).Cells("D_REFER").Value, Date))
                            Case 1
                                strBuf += FormatDateForDD_MM_YYYY(CType(GridDoc.Rows(intRowIndex).Cells("D_REFER").Value, Date))
                            Case 2
                                ' The cell value is passed here without the Date conversion the
                                ' other three cases apply.
                                strBuf += FormatDateForYYYYMMDD(GridDoc.Rows(intRowIndex).Cells("D_REFER").Value)
                            Case 3
                                strBuf += FormatDateForDDMMYYYY(CType(GridDoc.Rows(intRowIndex).Cells("D_REFER").Value, Date))
                        End Select

                    Case "Текущая дата"
                        ' Codes 0 to 3 give date-only layouts and 4 to 7 add the time of day. Any
                        ' other code adds nothing.
                        Select Case structFileNameUVED_VAL.FORMAT_CURRENT_DATE
                            Case 0
                                strBuf += FormatDateForYYYY_MM_DD(Now)
                            Case 1
                                strBuf += FormatDateForDD_MM_YYYY(Now)
                            Case 2
                                strBuf += FormatDateForYYYYMMDD(Now)
                            Case 3
                                strBuf += FormatDateForDDMMYYYY(Now)
                            Case 4
                                strBuf += FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5
                                strBuf += FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6
                                strBuf += FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7
                                strBuf += FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select

                    Case "Краткое наименование Клиента Банка"
                        ' Name fallback order is the NAMER_S cell, then the NAMER setting, then
                        ' the row's NAMER cell. Each candidate goes through GetWriteFileName.
                        If GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_VAL.NAMER.Trim.Length > 0 Then
                                strBuf += GetWriteFileName(structFileNameUVED_VAL.NAMER.Trim)
                            Else
                                strBuf += GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim)
                            End If
                        Else
                            strBuf += GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim)
                        End If

                    Case "E-mail Клиента Банка"
                        If GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_VAL.E_MAIL.Trim.Length > 0 Then
                                ' The e-mail from the settings is appended as stored, while the
                                ' value from the cell goes through GetWriteFileName.
                                strBuf += structFileNameUVED_VAL.E_MAIL.Trim
                            End If
                        Else
                            strBuf += GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim)
                        End If

                    Case "Произвольный текст 1"
                        strBuf += structFileNameUVED_VAL.FreeText1
                    Case "Произвольный текст 2"
                        strBuf += structFileNameUVED_VAL.FreeText2
                    Case "Произвольный текст 3"
                        strBuf += structFileNameUVED_VAL.FreeText3
                    Case "Произвольный текст 4"
                        strBuf += structFileNameUVED_VAL.FreeText4
                    Case "Произвольный текст 5"
                        strBuf += structFileNameUVED_VAL.FreeText5
                    Case "Произвольный текст 6"
                        strBuf += structFileNameUVED_VAL.FreeText6
                    Case "Произвольный текст 7"
                        strBuf += structFileNameUVED_VAL.FreeText7
                End Select
            End If
        Next indItems

        ' The assembled text goes through AddAccountNumber with the current bank ID and the row's
        ' RESIDENT_ID, and ".DOC" is appended to that result.
        xFileName = AddAccountNumber(BCCAS.Current.Bank.ID, CType(GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").Value, Integer), strBuf) & ".DOC"

        Return xFileName

    End Function

    ''' <summary>
    ''' Runs the stored procedure for the bank and the given D_REFER, and returns the D_CHECK of the
    ''' first row through the ByRef argument.
    ''' </summary>
    Private Function CALC_D_CHECK(ByVal dD_REFER As String, ByRef dD_CHECK As Date) As Boolean

        Dim x As Boolean
        Dim dsData As DataSet

        dsData = New DataSet()
        x = True

        Try
            Dim da As New SqlDataAdapter("EXECUTE VIOLATIONS_CALC_DATE_CHECK_117_1_3 " & " @BANK_ID = " & gBANK_ID.ToString & ", " & " @D_REFER = " & FormatDateForSQL(dD_REFER) & ", " & " @D_CHECK = " & "NULL", gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(dsData)

            ' An empty result leaves dD_CHECK unchanged. Exit Function skips the final Return, so
            ' the call returns the default False.
            If dsData.Tables(0).Rows.Count > 0 Then
                dD_CHECK = CType(dsData.Tables(0).Rows(0).Item("D_CHECK"), Date)
            Else
                x = False
                Exit Function
            End If

        Catch ex As Exception
            ' On error it shows the message and exits with the default False. dD_CHECK keeps
            ' whatever value it had before.
            x = False
            MsgError("Ошибка при расчёте контрольной даты." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            Exit Function

        Finally
            ' The Finally block closes gConString on every path, including both early exits.
            gConString.Close()
        End Try

        ' Reached only when a row was read, so the call returns True only in that case.
        x = True
        Return x

    End Function

    ''' <summary>
    ''' Opens the help page for the notification template settings through ViewHelp.
    ''' </summary>
    Private Sub btnTunerHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTunerHelp.Click
        ViewHelp("TEMPLATE_UVED_VAL_181I.htm")
    End Sub

#End Region


End Class

' Builds output file names for the notices from a configurable template and wires up the form's
' input helpers. ReadTunerFileName loads the template into structFileNameUVED_ALL_STAT from the
' INI file, and falls back to a built-in default when no items are stored. MakeFileNameUVED then
' walks that template for one GridDoc row, so ReadTunerFileName must run first. The remaining
' handlers open modal dialogs and then refresh form state, move focus on Enter, filter and format
' date text boxes, and remove the preview folder when the form closes.
Imports System.IO

Partial Public Class FrmUVED_ALL_STAT
    Inherits System.Windows.Forms.Form


    Private Sub btnShowJournal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowJournal.Click
        ' Shows the journal modally and disposes it once it closes.
        Dim FrmShowJournal As New FrmUVED_ALL_STAT_LOG
        FrmShowJournal.ShowDialog()
        FrmShowJournal.Dispose()
        ' Re-runs the select handler with empty event args after the journal dialog closes, so the
        ' form reloads only after the user leaves the journal.
        btnSelect_Click(sender, System.EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' A blank strDirPreview skips cleanup entirely, and any failure while deleting is swallowed so
    ''' that closing the form is never cancelled or interrupted.
    ''' </summary>
    Private Sub FrmUVED_STAT_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If strDirPreview.Trim.Length > 0 Then
            Try
                If Directory.Exists(strDirPreview.Trim) Then
                    ' Passing True deletes the whole folder, including every file and subfolder
                    ' inside it.
                    Directory.Delete(strDirPreview.Trim, True)
                End If
            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Returns False only when reading or parsing a setting throws; in that case the defaults below
    ''' are not applied and an error box is shown.
    ''' </summary>
    Private Function ReadTunerFileName() As Boolean
        ReadTunerFileName = True
        Dim ii As Integer = 0
        Dim strValue As String = ""

        ' The arrays are reset to a single empty slot, which keeps the invariant that the upper
        ' bound equals the number of loaded items. That slot is what MakeFileNameUVED skips by
        ' looping to UBound - 1.
        ReDim structFileNameUVED_ALL_STAT.ITEM_NAME(0)
        ReDim structFileNameUVED_ALL_STAT.ITEM_CHEKED(0)
        structFileNameUVED_ALL_STAT.FreeText1 = ""
        structFileNameUVED_ALL_STAT.FreeText2 = ""
        structFileNameUVED_ALL_STAT.FreeText3 = ""
        structFileNameUVED_ALL_STAT.FreeText4 = ""
        structFileNameUVED_ALL_STAT.FreeText5 = ""
        structFileNameUVED_ALL_STAT.FreeText6 = ""
        structFileNameUVED_ALL_STAT.FreeText7 = ""
        structFileNameUVED_ALL_STAT.FORMAT_CURRENT_DATE = 0
        structFileNameUVED_ALL_STAT.BASE_NUMBER = ""
        structFileNameUVED_ALL_STAT.INN = ""
        structFileNameUVED_ALL_STAT.NAMER = ""
        structFileNameUVED_ALL_STAT.E_MAIL = ""

        Try
            ii = 0
            ' Reads the numbered keys ITEM_NAME0, ITEM_NAME1, and so on, in order, until the first
            ' missing name or flag. Loop Until ii > 100 caps the template at 101 items, indices 0
            ' to 100.
            Do
                strValue = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_STAT_ITEM_NAME" & ii.ToString.Trim, gBCCASSETFileName)
                If strValue.Trim.Length > 0 Then
                    ' Growing to ii + 1 leaves one spare trailing slot. For example, after items
                    ' 0, 1 and 2 are read, the bound is 3, and the missing key at ii = 3 ends the
                    ' loop.
                    ReDim Preserve structFileNameUVED_ALL_STAT.ITEM_NAME(ii + 1)
                    structFileNameUVED_ALL_STAT.ITEM_NAME(ii) = strValue.Trim

                    strValue = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_STAT_ITEM_CHEKED" & ii.ToString.Trim, gBCCASSETFileName)
                    If strValue.Trim.Length > 0 Then
                        ReDim Preserve structFileNameUVED_ALL_STAT.ITEM_CHEKED(ii + 1)
                        ' Only the exact text "1" counts as checked; any other non-empty value
                        ' stores False.
                        structFileNameUVED_ALL_STAT.ITEM_CHEKED(ii) = IIf(strValue.Trim = "1", True, False)
                    Else
                        ' A name without a matching flag stops the scan, so later items are not
                        ' read even if they exist.
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
                ii = ii + 1
            Loop Until ii > 100

            structFileNameUVED_ALL_STAT.FreeText1 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT1", gBCCASSETFileName)
            structFileNameUVED_ALL_STAT.FreeText2 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT2", gBCCASSETFileName)
            structFileNameUVED_ALL_STAT.FreeText3 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT3", gBCCASSETFileName)
            structFileNameUVED_ALL_STAT.FreeText4 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT4", gBCCASSETFileName)
            structFileNameUVED_ALL_STAT.FreeText5 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT5", gBCCASSETFileName)
            structFileNameUVED_ALL_STAT.FreeText6 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT6", gBCCASSETFileName)
            structFileNameUVED_ALL_STAT.FreeText7 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT7", gBCCASSETFileName)

            ' An empty value keeps format 0. A non-numeric value makes Convert.ToInt32 throw,
            ' which lands in the Catch block and makes the function return False.
            strValue = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_STAT_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If strValue.Trim.Length > 0 Then
                structFileNameUVED_ALL_STAT.FORMAT_CURRENT_DATE = Convert.ToInt32(strValue.Trim)
            End If

            structFileNameUVED_ALL_STAT.BASE_NUMBER = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_STAT_BASE_NUMBER", gBCCASSETFileName)
            structFileNameUVED_ALL_STAT.INN = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_STAT_INN", gBCCASSETFileName)

            ' Unlike the other text settings, NAMER is trimmed here and is only set when
            ' non-empty.
            strValue = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_STAT_NAMER_TEXT", gBCCASSETFileName)
            If strValue.Trim.Length > 0 Then
                structFileNameUVED_ALL_STAT.NAMER = strValue.Trim
            End If

            structFileNameUVED_ALL_STAT.E_MAIL = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_STAT_E_MAIL", gBCCASSETFileName)
        Catch ex As Exception
            ReadTunerFileName = False
            MsgError("Ошибка при чтении настроек имени файла." & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Exit Function
        End Try

        ' A bound of 0 means not even ITEM_NAME0 was found, so the built-in template is used. It
        ' overwrites only FreeText1-3 and the date format; the other settings read above are kept.
        If UBound(structFileNameUVED_ALL_STAT.ITEM_NAME) = 0 Then
            ' Bound 12 gives 13 slots; items fill 0 to 11 and slot 12 stays as the trailing spare
            ' the invariant expects.
            ReDim structFileNameUVED_ALL_STAT.ITEM_NAME(12)
            ReDim structFileNameUVED_ALL_STAT.ITEM_CHEKED(12)

            structFileNameUVED_ALL_STAT.ITEM_NAME(0) = "Произвольный текст 1"
            structFileNameUVED_ALL_STAT.ITEM_CHEKED(0) = True
            structFileNameUVED_ALL_STAT.FreeText1 = "УВЕДОМЛЕНИЕ_ОСФ_"

            structFileNameUVED_ALL_STAT.ITEM_NAME(1) = "Текущая дата"
            structFileNameUVED_ALL_STAT.ITEM_CHEKED(1) = True
            structFileNameUVED_ALL_STAT.FORMAT_CURRENT_DATE = 0


            structFileNameUVED_ALL_STAT.ITEM_NAME(2) = "Произвольный текст 2"
            structFileNameUVED_ALL_STAT.ITEM_CHEKED(2) = True
            structFileNameUVED_ALL_STAT.FreeText2 = "_"


            structFileNameUVED_ALL_STAT.ITEM_NAME(3) = "ИНН Клиента Банка"
            structFileNameUVED_ALL_STAT.ITEM_CHEKED(3) = True

            structFileNameUVED_ALL_STAT.ITEM_NAME(4) = "Произвольный текст 3"
            structFileNameUVED_ALL_STAT.ITEM_CHEKED(4) = True
            structFileNameUVED_ALL_STAT.FreeText3 = "_"

            structFileNameUVED_ALL_STAT.ITEM_NAME(5) = "Базовый идентификатор Клиента Банка"
            structFileNameUVED_ALL_STAT.ITEM_CHEKED(5) = False

            structFileNameUVED_ALL_STAT.ITEM_NAME(6) = "Краткое наименование Клиента Банка"
            structFileNameUVED_ALL_STAT.ITEM_CHEKED(6) = False

            structFileNameUVED_ALL_STAT.ITEM_NAME(7) = "Произвольный текст 4"
            structFileNameUVED_ALL_STAT.ITEM_CHEKED(7) = False

            structFileNameUVED_ALL_STAT.ITEM_NAME(8) = "Произвольный текст 5"
            structFileNameUVED_ALL_STAT.ITEM_CHEKED(8) = False

            structFileNameUVED_ALL_STAT.ITEM_NAME(9) = "Произвольный текст 6"
            structFileNameUVED_ALL_STAT.ITEM_CHEKED(9) = False

            structFileNameUVED_ALL_STAT.ITEM_NAME(10) = "Произвольный текст 7"
            structFileNameUVED_ALL_STAT.ITEM_CHEKED(10) = False

            structFileNameUVED_ALL_STAT.ITEM_NAME(11) = "E-mail Клиента Банка"
            structFileNameUVED_ALL_STAT.ITEM_CHEKED(11) = False

        End If
    End Function
    ''' <summary>
    ''' Concatenates the checked template parts in template order for row intRowIndex, then passes
    ''' the result through VK.AddAccountNumber and appends ".DOC". With the default template this
    ''' gives FreeText1, then the date, "_", the row's INN, then "_".
    ''' </summary>
    Private Function MakeFileNameUVED(ByVal intRowIndex As Integer) As String
        MakeFileNameUVED = ""

        Dim ii As Integer = 0
        Dim strFileName As String = ""

        ' Stops at UBound - 1 so the spare trailing slot is never read. Items whose name matches
        ' no Case below are silently ignored.
        For ii = 0 To UBound(structFileNameUVED_ALL_STAT.ITEM_NAME) - 1
            If structFileNameUVED_ALL_STAT.ITEM_CHEKED(ii) Then
                Select Case structFileNameUVED_ALL_STAT.ITEM_NAME(ii)
                    Case "Базовый идентификатор Клиента Банка"
                        ' The grid's TELEX cell wins; the configured BASE_NUMBER is only a
                        ' fallback for a blank cell. If both are blank, nothing is appended.
                        If GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_STAT.BASE_NUMBER.Trim.Length > 0 Then
                                strFileName = strFileName & structFileNameUVED_ALL_STAT.BASE_NUMBER.Trim
                            End If
                        Else
                            strFileName = strFileName & GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
                        End If
                    Case "ИНН Клиента Банка"
                        ' Same precedence as above: the INN cell first, then the configured INN,
                        ' otherwise nothing.
                        If GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_STAT.INN.Trim.Length > 0 Then
                                strFileName = strFileName & structFileNameUVED_ALL_STAT.INN.Trim
                            End If
                        Else
                            strFileName = strFileName & GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
                        End If
                    Case "Текущая дата"
                        ' Now() is read on every call, so rows named at different moments can get
                        ' different stamps. A format value outside 0 to 7 appends nothing.
                        Select Case structFileNameUVED_ALL_STAT.FORMAT_CURRENT_DATE
                            Case 0
                                strFileName = strFileName & FormatDateForYYYY_MM_DD(Now())
                            Case 1
                                strFileName = strFileName & FormatDateForDD_MM_YYYY(Now())
                            Case 2
                                strFileName = strFileName & FormatDateForYYYYMMDD(Now())
                            Case 3
                                strFileName = strFileName & FormatDateForDDMMYYYY(Now())
                            Case 4
                                strFileName = strFileName & FormatDateForYYYY_MM_DD_HH_MM_SS(Now())
                            Case 5
                                strFileName = strFileName & FormatDateForDD_MM_YYYY_HH_MM_SS(Now())
                            Case 6
                                strFileName = strFileName & FormatDateForYYYYMMDDHHMMSS(Now())
                            Case 7
                                strFileName = strFileName & FormatDateForDDMMYYYYHHMMSS(Now())
                        End Select
                    Case "Краткое наименование Клиента Банка"
                        ' Three-level fallback: the NAMER_S cell, then the configured NAMER, then
                        ' the NAMER cell. Whichever is chosen goes through GetWriteFileName.
                        If GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_STAT.NAMER.Trim.Length > 0 Then
                                strFileName = strFileName & GetWriteFileName(structFileNameUVED_ALL_STAT.NAMER.Trim)
                            Else
                                strFileName = strFileName & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim)
                            End If
                        Else
                            strFileName = strFileName & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim)
                        End If

                    Case "E-mail Клиента Банка"
                        ' The E_MAIL cell goes through GetWriteFileName, while the configured
                        ' fallback is appended trimmed but otherwise as it stands.
                        If GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_STAT.E_MAIL.Trim.Length > 0 Then
                                strFileName = strFileName & structFileNameUVED_ALL_STAT.E_MAIL.Trim
                            End If
                        Else
                            strFileName = strFileName & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim)
                        End If
                    Case "Произвольный текст 1"
                        ' Free-text parts are appended exactly as stored, without trimming, so
                        ' separators such as "_" survive.
                        strFileName = strFileName & structFileNameUVED_ALL_STAT.FreeText1
                    Case "Произвольный текст 2"
                        strFileName = strFileName & structFileNameUVED_ALL_STAT.FreeText2
                    Case "Произвольный текст 3"
                        strFileName = strFileName & structFileNameUVED_ALL_STAT.FreeText3
                    Case "Произвольный текст 4"
                        strFileName = strFileName & structFileNameUVED_ALL_STAT.FreeText4
                    Case "Произвольный текст 5"
                        strFileName = strFileName & structFileNameUVED_ALL_STAT.FreeText5
                    Case "Произвольный текст 6"
                        strFileName = strFileName & structFileNameUVED_ALL_STAT.FreeText6
                    Case "Произвольный текст 7"
                        strFileName = strFileName & structFileNameUVED_ALL_STAT.FreeText7
                End Select
            End If
        Next ii
        ' RESIDENT_ID is cast to Integer and passed with the current bank ID. The ".DOC" suffix is
        ' added after AddAccountNumber returns, so it always ends the name.
        MakeFileNameUVED = VK.AddAccountNumber(BCCAS.Current.Bank.ID, CType(GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").Value, Integer), strFileName) & ".DOC"
    End Function
    Private Sub btnTunerHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTunerHelp.Click
        ViewHelp("TEMPLATE_UVED_ALL_STAT.htm")
    End Sub
    Private Sub btnTunerRekvResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTunerRekvResident.Click
        ' Hands the report name, this form's name and the resident and type flags, each converted
        ' to Int16, to the settings dialog.
        Dim FrmtunerRekvResident As New FrmUVED_TunerRekvResident
        FrmtunerRekvResident.Parent_Form = Me.Name
        FrmtunerRekvResident.PR_NOTREZ = Convert.ToInt16(PR_NOTREZ)
        FrmtunerRekvResident.PR_REZ = Convert.ToInt16(PR_REZ)
        FrmtunerRekvResident.TYPE_B = Convert.ToInt16(TYPE_B)
        FrmtunerRekvResident.TYPE_F = Convert.ToInt16(TYPE_F)
        FrmtunerRekvResident.TYPE_I = Convert.ToInt16(TYPE_I)
        FrmtunerRekvResident.TYPE_P = Convert.ToInt16(TYPE_P)
        FrmtunerRekvResident.TYPE_U = Convert.ToInt16(TYPE_U)
        FrmtunerRekvResident.NameReport = NameReport.Trim
        FrmtunerRekvResident.ShowDialog()
        FrmtunerRekvResident.Dispose()
        ' Calls ReadFromIniRekvResident only after the dialog has been closed and disposed.
        ReadFromIniRekvResident()
    End Sub
    Private Sub btnMonth_DATE_MAKE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE.Click
        Dim FrmMonth As FrmMonth
        ' Seeds the month picker with the current text; the False argument is passed as is.
        FrmMonth = New FrmMonth(TxtDATE_MAKE.Text.Trim(), False)
        FrmMonth.ShowDialog()
        ' An empty sDate, for example when the picker is closed without a choice, leaves the
        ' existing text unchanged.
        TxtDATE_MAKE.Text = IIf(FrmMonth.sDate.Trim.Length > 0, FrmMonth.sDate.Trim, TxtDATE_MAKE.Text)
    End Sub
    Private Sub btnMonth_DATE_MAKE_C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_LOAD_C.Click
        Dim FrmMonth As FrmMonth
        FrmMonth = New FrmMonth(txtD_LOAD_BEG.Text.Trim, False)
        FrmMonth.ShowDialog()
        txtD_LOAD_BEG.Text = IIf(FrmMonth.sDate.Trim.Length > 0, FrmMonth.sDate.Trim, txtD_LOAD_BEG.Text)
    End Sub
    Private Sub btnMonth_DATE_MAKE_PO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_LOAD_PO.Click
        Dim FrmMonth As FrmMonth
        FrmMonth = New FrmMonth(txtD_LOAD_END.Text.Trim, False)
        FrmMonth.ShowDialog()
        txtD_LOAD_END.Text = IIf(FrmMonth.sDate.Trim.Length > 0, FrmMonth.sDate.Trim, txtD_LOAD_END.Text)
    End Sub
    Private Sub chkboxToFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxToFile.CheckedChanged
        ' The DOC and PDF choices can only be changed while output to file is checked.
        rbtnDOC.Enabled = chkboxToFile.Checked
        rbtnPDF.Enabled = chkboxToFile.Checked
    End Sub
    Private Sub GridDoc_NEW_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        If Not GridDoc.CurrentRow Is Nothing Then
            ' Shows a one-based position out of the total, so the fifth of ten rows reads "5 /
            ' 10". An empty grid shows "0 / 0" and a blank name.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            LbNAMER.Text = IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Turns Enter into tab-like navigation. SelectNextControl moves forward through tab-stop
    ''' controls, including nested ones, and wraps around after the last one.
    ''' </summary>
    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDATE_MAKE.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled keeps Enter from reaching the text box itself.
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Same Enter-to-next-control behaviour as TxtDATE_MAKE.
    ''' </summary>
    Private Sub TxtFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Same Enter-to-next-control behaviour as TxtDATE_MAKE.
    ''' </summary>
    Private Sub TxtDOLGNOST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDOLGNOST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Same Enter-to-next-control behaviour as TxtDATE_MAKE.
    ''' </summary>
    Private Sub txtTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Same Enter-to-next-control behaviour, using DirectCast because the sender is known to be a
    ''' control.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both start-date boxes with the same Enter navigation.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_REFER_BEG.KeyDown, txtD_LOAD_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub
    ''' <summary>
    ''' Enter navigation for the end-of-load date box.
    ''' </summary>
    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_LOAD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub
    Private Sub txtD_REFER_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_BEG.LostFocus, txtD_LOAD_BEG.LostFocus
        ' When focus leaves, the completed text in txtD_LOAD_BEG is reformatted; filtering happens
        ' during typing in the handler below.
        Common.FormatInputDate(txtD_LOAD_BEG, True)
    End Sub
    Private Sub txtD_REFER_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_BEG.TextChanged, txtD_LOAD_BEG.TextChanged
        ' Runs on every text change, so the input is filtered while typing, before LostFocus
        ' formats it.
        Common.FiltrInputDate(txtD_LOAD_BEG)
    End Sub
    Private Sub txtD_REFER_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_LOAD_END.LostFocus
        ' The end-of-load date uses the same pair: filtered while typing, formatted when focus
        ' leaves.
        Common.FormatInputDate(txtD_LOAD_END, True)
    End Sub
    Private Sub txtD_REFER_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_LOAD_END.TextChanged
        Common.FiltrInputDate(txtD_LOAD_END)
    End Sub
    Private Sub TxtDATE_MAKE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.LostFocus
        ' The creation-date box follows the same filter-then-format sequence as the load dates.
        Common.FormatInputDate(TxtDATE_MAKE, True)
    End Sub
    Private Sub TxtDATE_MAKE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.TextChanged
        Common.FiltrInputDate(TxtDATE_MAKE)
    End Sub
    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' Searches cmbResidents against the RESIDENT column of DS_Residents.
        FindInCmb(cmbResidents, True, True, "RESIDENT", DS_Residents)
    End Sub

End Class

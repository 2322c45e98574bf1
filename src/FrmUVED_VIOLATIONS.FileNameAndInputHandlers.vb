' Loads the file-naming settings of FrmUVED_VIOLATIONS, builds output file names from them and
' handles the form's input events. ReadTunerFileName fills the shared
' structFileNameUVED_VIOLATIONS from the INI file gBCCASSETFileName. When no item names are stored
' there, it uses a built-in default layout instead. MakeFileNameUVED reads that structure, one
' GridDoc row and the period combo boxes to build one output file name per row, so the settings
' must be read before it runs. The other handlers open helper dialogs, move focus on Enter, keep
' the date box formatted, enable the output-format buttons and refresh the row counter.
Imports System.Data.SqlClient
Imports ClosedXML
Imports ClosedXML.Excel

Partial Public Class FrmUVED_VIOLATIONS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False only when reading or converting a setting throws. In that case an error box is
    ''' shown and the default layout below is not applied. A True result can also mean that the
    ''' default layout was used.
    ''' </summary>
    Private Function ReadTunerFileName() As Boolean
        Dim RES As Boolean = True
        Dim i As Integer = 0
        Dim strBuf As String = ""

        ' Both arrays start with one slot, so UBound is 0. The default block below relies on this
        ' to detect that no item names were found in the INI file.
        ReDim structFileNameUVED_VIOLATIONS.ITEM_NAME(0)
        ReDim structFileNameUVED_VIOLATIONS.ITEM_CHEKED(0)
        ' This reset matters most for FORMAT_CURRENT_DATE and NAMER. They are assigned below only
        ' when their keys are nonblank, so without the reset, values from an earlier call would
        ' remain.
        structFileNameUVED_VIOLATIONS.FreeText1 = ""
        structFileNameUVED_VIOLATIONS.FreeText2 = ""
        structFileNameUVED_VIOLATIONS.FreeText3 = ""
        structFileNameUVED_VIOLATIONS.FreeText4 = ""
        structFileNameUVED_VIOLATIONS.FreeText5 = ""
        structFileNameUVED_VIOLATIONS.FreeText6 = ""
        structFileNameUVED_VIOLATIONS.FreeText7 = ""
        structFileNameUVED_VIOLATIONS.FORMAT_CURRENT_DATE = 0
        structFileNameUVED_VIOLATIONS.BASE_NUMBER = ""
        structFileNameUVED_VIOLATIONS.INN = ""
        structFileNameUVED_VIOLATIONS.NAMER = ""
        structFileNameUVED_VIOLATIONS.E_MAIL = ""

        Try

            i = 0
            ' Reads numbered key pairs from 0 upward. It stops at the first missing name or
            ' checked flag, or after index 100, so at most 101 items load. Each accepted item
            ' grows the array to i + 2, which keeps one unused slot at the end; MakeFileNameUVED
            ' therefore loops only to UBound - 1.
            Do
                strBuf = INIFILES.GetPrivateIni(gAppName, "UVED_VIOLATIONS_ITEM_NAME" & i.ToString.Trim, gBCCASSETFileName)
                If strBuf.Trim.Length <= 0 Then Exit Do
                ReDim Preserve structFileNameUVED_VIOLATIONS.ITEM_NAME(i + 1)
                structFileNameUVED_VIOLATIONS.ITEM_NAME(i) = strBuf.Trim

                strBuf = INIFILES.GetPrivateIni(gAppName, "UVED_VIOLATIONS_ITEM_CHEKED" & i.ToString.Trim, gBCCASSETFileName)
                If strBuf.Trim.Length <= 0 Then Exit Do
                ReDim Preserve structFileNameUVED_VIOLATIONS.ITEM_CHEKED(i + 1)
                ' Only the exact text "1" marks an item as checked; any other stored value leaves
                ' it unchecked.
                structFileNameUVED_VIOLATIONS.ITEM_CHEKED(i) = IIf(strBuf.Trim = "1", True, False)
                i += 1
            Loop While i <= 100

            structFileNameUVED_VIOLATIONS.FreeText1 = INIFILES.GetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT1", gBCCASSETFileName)
            structFileNameUVED_VIOLATIONS.FreeText2 = INIFILES.GetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT2", gBCCASSETFileName)
            structFileNameUVED_VIOLATIONS.FreeText3 = INIFILES.GetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT3", gBCCASSETFileName)
            structFileNameUVED_VIOLATIONS.FreeText4 = INIFILES.GetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT4", gBCCASSETFileName)
            structFileNameUVED_VIOLATIONS.FreeText5 = INIFILES.GetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT5", gBCCASSETFileName)
            structFileNameUVED_VIOLATIONS.FreeText6 = INIFILES.GetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT6", gBCCASSETFileName)
            structFileNameUVED_VIOLATIONS.FreeText7 = INIFILES.GetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT7", gBCCASSETFileName)
            strBuf = INIFILES.GetPrivateIni(gAppName, "UVED_VIOLATIONS_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            ' A non-numeric value makes ToInt32 throw, which lands in the Catch. Fields read
            ' before that point keep the values already assigned.
            If (strBuf.Trim.Length > 0) Then structFileNameUVED_VIOLATIONS.FORMAT_CURRENT_DATE = System.Convert.ToInt32(strBuf.Trim)
            structFileNameUVED_VIOLATIONS.BASE_NUMBER = INIFILES.GetPrivateIni(gAppName, "UVED_VIOLATIONS_BASE_NUMBER", gBCCASSETFileName)
            structFileNameUVED_VIOLATIONS.INN = INIFILES.GetPrivateIni(gAppName, "UVED_VIOLATIONS_INN", gBCCASSETFileName)
            strBuf = INIFILES.GetPrivateIni(gAppName, "UVED_VIOLATIONS_NAMER_TEXT", gBCCASSETFileName)
            ' NAMER is stored trimmed, while the other text settings are kept exactly as read.
            If (strBuf.Trim.Length > 0) Then structFileNameUVED_VIOLATIONS.NAMER = strBuf.Trim
            structFileNameUVED_VIOLATIONS.E_MAIL = INIFILES.GetPrivateIni(gAppName, "UVED_VIOLATIONS_E_MAIL", gBCCASSETFileName)

        Catch ex As Exception
            RES = False
            MsgError("Ошибка при чтении настроек имени файла." & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return RES
        End Try

        ' No item names were read, so the 13-item default layout goes into indexes 0 to 12, with
        ' index 13 as the spare end slot. This also overwrites any FreeText1 to FreeText3 and
        ' date-format values just read. With the defaults, the name is free text 1, the current
        ' date, "_", the row's INN, "_" and the reporting period.
        If UBound(structFileNameUVED_VIOLATIONS.ITEM_NAME) = 0 Then

            ReDim structFileNameUVED_VIOLATIONS.ITEM_NAME(13)
            ReDim structFileNameUVED_VIOLATIONS.ITEM_CHEKED(13)

            structFileNameUVED_VIOLATIONS.ITEM_NAME(0) = "Произвольный текст 1"
            ' The Integer values 1 and 0 assigned here become True and False in the Boolean array.
            structFileNameUVED_VIOLATIONS.ITEM_CHEKED(0) = 1
            structFileNameUVED_VIOLATIONS.FreeText1 = "УВЕДОМЛЕНИЕ_НАРУШЕНИЯ_"

            structFileNameUVED_VIOLATIONS.ITEM_NAME(1) = "Текущая дата"
            structFileNameUVED_VIOLATIONS.ITEM_CHEKED(1) = 1
            structFileNameUVED_VIOLATIONS.FORMAT_CURRENT_DATE = 0

            structFileNameUVED_VIOLATIONS.ITEM_NAME(2) = "Произвольный текст 2"
            structFileNameUVED_VIOLATIONS.ITEM_CHEKED(2) = 1
            structFileNameUVED_VIOLATIONS.FreeText2 = "_"

            structFileNameUVED_VIOLATIONS.ITEM_NAME(3) = "ИНН Клиента Банка"
            structFileNameUVED_VIOLATIONS.ITEM_CHEKED(3) = 1

            structFileNameUVED_VIOLATIONS.ITEM_NAME(4) = "Произвольный текст 3"
            structFileNameUVED_VIOLATIONS.ITEM_CHEKED(4) = 1
            structFileNameUVED_VIOLATIONS.FreeText3 = "_"

            structFileNameUVED_VIOLATIONS.ITEM_NAME(5) = "Отчетный период"
            structFileNameUVED_VIOLATIONS.ITEM_CHEKED(5) = 1

            structFileNameUVED_VIOLATIONS.ITEM_NAME(6) = "Базовый идентификатор Клиента Банка"
            structFileNameUVED_VIOLATIONS.ITEM_CHEKED(6) = 0

            structFileNameUVED_VIOLATIONS.ITEM_NAME(7) = "Краткое наименование Клиента Банка"
            structFileNameUVED_VIOLATIONS.ITEM_CHEKED(7) = 0

            structFileNameUVED_VIOLATIONS.ITEM_NAME(8) = "Произвольный текст 4"
            structFileNameUVED_VIOLATIONS.ITEM_CHEKED(8) = 0

            structFileNameUVED_VIOLATIONS.ITEM_NAME(9) = "Произвольный текст 5"
            structFileNameUVED_VIOLATIONS.ITEM_CHEKED(9) = 0

            structFileNameUVED_VIOLATIONS.ITEM_NAME(10) = "Произвольный текст 6"
            structFileNameUVED_VIOLATIONS.ITEM_CHEKED(10) = 0

            structFileNameUVED_VIOLATIONS.ITEM_NAME(11) = "Произвольный текст 7"
            structFileNameUVED_VIOLATIONS.ITEM_CHEKED(11) = 0

            structFileNameUVED_VIOLATIONS.ITEM_NAME(12) = "E-mail Клиента Банка"
            structFileNameUVED_VIOLATIONS.ITEM_CHEKED(12) = 0

        End If

        Return RES
    End Function
    ''' <summary>
    ''' Составить имя файла
    ''' </summary>
    Private Function MakeFileNameUVED(intRowIndex As Integer) As String
        Dim strRes As String = ""

        Dim j As Integer = 0
        Dim strFileName As String = ""

        ' Stops one short of UBound to skip the spare end slot. Parts are appended in array order,
        ' so the numbering of the INI keys decides the order of the parts in the name.
        For j = 0 To UBound(structFileNameUVED_VIOLATIONS.ITEM_NAME) - 1

            If structFileNameUVED_VIOLATIONS.ITEM_CHEKED(j) = True Then

                ' Names are matched as exact strings; a checked item whose name matches no Case
                ' adds nothing to the name.
                Select Case structFileNameUVED_VIOLATIONS.ITEM_NAME(j)


                    ' The row's TELEX cell takes priority. The configured BASE_NUMBER is used only
                    ' when that cell is blank, and if both are blank the part is skipped.
                    Case "Базовый идентификатор Клиента Банка" : If GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_VIOLATIONS.BASE_NUMBER.Trim.Length > 0 Then
                                strFileName = strFileName & structFileNameUVED_VIOLATIONS.BASE_NUMBER.Trim
                            End If
                        Else
                            strFileName = strFileName & GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
                        End If

                    ' Same rule as above, using the INN cell and the configured INN.
                    Case "ИНН Клиента Банка" : If GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_VIOLATIONS.INN.Trim.Length > 0 Then
                                strFileName = strFileName & structFileNameUVED_VIOLATIONS.INN.Trim
                            End If
                        Else
                            strFileName = strFileName & GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
                        End If

                    ' Codes 0 to 7 each pick one helper format of Now(); any other code appends
                    ' nothing.
                    Case "Текущая дата" : Select Case structFileNameUVED_VIOLATIONS.FORMAT_CURRENT_DATE
                            Case 0 : strFileName = strFileName & FormatDateForYYYY_MM_DD(Now())
                            Case 1 : strFileName = strFileName & FormatDateForDD_MM_YYYY(Now())
                            Case 2 : strFileName = strFileName & FormatDateForYYYYMMDD(Now())
                            Case 3 : strFileName = strFileName & FormatDateForDDMMYYYY(Now())
                            Case 4 : strFileName = strFileName & FormatDateForYYYY_MM_DD_HH_MM_SS(Now())
                            Case 5 : strFileName = strFileName & FormatDateForDD_MM_YYYY_HH_MM_SS(Now())
                            Case 6 : strFileName = strFileName & FormatDateForYYYYMMDDHHMMSS(Now())
                            Case 7 : strFileName = strFileName & FormatDateForDDMMYYYYHHMMSS(Now())
                        End Select


                    ' Uses a three-step fallback: the NAMER_S cell, then the configured NAMER,
                    ' then the row's NAMER cell. Whichever value is used passes through
                    ' GetWriteFileName.
                    Case "Краткое наименование Клиента Банка" : If GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_VIOLATIONS.NAMER.Trim.Length > 0 Then
                                strFileName = strFileName & GetWriteFileName(structFileNameUVED_VIOLATIONS.NAMER.Trim)
                            Else
                                strFileName = strFileName & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim)
                            End If
                        Else
                            strFileName = strFileName & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim)
                        End If

                    ' The grid value passes through GetWriteFileName, but the configured E_MAIL
                    ' fallback is appended exactly as stored.
                    Case "E-mail Клиента Банка" : If GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_VIOLATIONS.E_MAIL.Trim.Length > 0 Then
                                strFileName = strFileName & structFileNameUVED_VIOLATIONS.E_MAIL.Trim
                            End If
                        Else
                            strFileName = strFileName & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim)
                        End If

                    ' Appends the year text, an underscore, then the month as SelectedIndex + 1
                    ' padded to two digits. Index 2 gives "03", index 10 gives "11", and no
                    ' selection (-1) gives "00".
                    Case "Отчетный период" : strFileName += cmbYear.Text.Trim & "_" & IIf((Len(CStr(cmbMonth.SelectedIndex + 1)) < 2), "0" & (cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
                    Case "Произвольный текст 1" : strFileName = strFileName & structFileNameUVED_VIOLATIONS.FreeText1
                    Case "Произвольный текст 2" : strFileName = strFileName & structFileNameUVED_VIOLATIONS.FreeText2
                    Case "Произвольный текст 3" : strFileName = strFileName & structFileNameUVED_VIOLATIONS.FreeText3
                    Case "Произвольный текст 4" : strFileName = strFileName & structFileNameUVED_VIOLATIONS.FreeText4
                    Case "Произвольный текст 5" : strFileName = strFileName & structFileNameUVED_VIOLATIONS.FreeText5
                    Case "Произвольный текст 6" : strFileName = strFileName & structFileNameUVED_VIOLATIONS.FreeText6
                    Case "Произвольный текст 7" : strFileName = strFileName & structFileNameUVED_VIOLATIONS.FreeText7
                End Select
            End If
        Next
        ' The assembled name goes through AddAccountNumber with the bank ID and the row's
        ' RESIDENT_ID, whose Value must convert to Integer. The result always gets the ".DOC"
        ' extension.
        strRes = AddAccountNumber(BCCAS.Current.Bank.ID, CInt(GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").Value), strFileName) & ".DOC"
        Return strRes
    End Function

    Private Sub btnTunerHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnTunerHelp.Click
        ' Opens the help page for this notice template.
        ViewHelp("TEMPLATE_UVED_VIOLATIONS_181I.htm")
    End Sub

    Private Sub btnTunerRekvResident_Click(sender As System.Object, e As System.EventArgs) Handles btnTunerRekvResident.Click
        ' The settings dialog receives the form's current resident and type flags, each converted
        ' to Int16, plus the report name.
        Dim FrmModal As New FrmUVED_TunerRekvResident
        FrmModal.Parent_Form = Me.Name
        FrmModal.PR_NOTREZ = System.Convert.ToInt16(PR_NOTREZ)
        FrmModal.PR_REZ = System.Convert.ToInt16(PR_REZ)
        FrmModal.TYPE_B = System.Convert.ToInt16(TYPE_B)
        FrmModal.TYPE_F = System.Convert.ToInt16(TYPE_F)
        FrmModal.TYPE_I = System.Convert.ToInt16(TYPE_I)
        FrmModal.TYPE_P = System.Convert.ToInt16(TYPE_P)
        FrmModal.TYPE_U = System.Convert.ToInt16(TYPE_U)
        FrmModal.NameReport = NameReport.Trim
        FrmModal.ShowDialog()
        ' Runs whatever the dialog returned, so the resident settings are always reread from the
        ' INI file after it closes.
        ReadFromIniRekvResident()

    End Sub

    Private Sub MnuPreview_Click(sender As Object, e As System.EventArgs)
        Preview()
    End Sub


    Private Sub btnMonth_DATE_MAKE_Click(sender As Object, e As System.EventArgs) Handles btnMonth_DATE_MAKE.Click
        ' The month picker is seeded with the current text. A blank sDate on return leaves the box
        ' unchanged.
        Dim frm As FrmMonth = New FrmMonth(TxtDATE_MAKE.Text.Trim, False)
        frm.ShowDialog()
        TxtDATE_MAKE.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, TxtDATE_MAKE.Text)
    End Sub

    Private Sub cmbDecade_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbDecade.KeyDown
        ' Makes Enter act like Tab. Handled stops the key's default handling, and
        ' SelectNextControl moves forward through tab-stop controls, including nested ones,
        ' wrapping from the last control to the first. The KeyDown handlers below repeat this
        ' pattern.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkboxToFile_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkboxToFile.CheckedChanged
        ' The DOC/PDF choice can only be changed while output to file is switched on.
        rbtnDOC.Enabled = chkboxToFile.Checked
        rbtnPDF.Enabled = chkboxToFile.Checked
    End Sub

    Private Sub GridDoc_CurrentCellChanged(sender As Object, e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        If GridDoc.CurrentRow Is Nothing Then Exit Sub
        ' Shows "position / total". When GridDocCount is 0, the label reads "0 / 0" and the name
        ' label is cleared without reading a cell.
        LbCount.Text = IIf(GridDocCount = 0, "0", (Me.GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
        LbNAMER.Text = IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
    End Sub

    ''' <summary>
    ''' В поле ввода Даты нажали Enter
    ''' </summary>
    Private Sub TxtDATE_Z_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtDATE_MAKE.KeyDown
        ' Despite its name, this handler is wired to TxtDATE_MAKE.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            ' Unlike the other Enter handlers, this one moves focus straight to cmbMonth rather
            ' than to the next control in tab order.
            Me.cmbMonth.Focus()
        End If
    End Sub
    ''' <summary>
    ''' В поле ввода ФИО нажали Enter
    ''' </summary>
    Private Sub TxtFIO_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtFIO.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' В поле ввода должности нажали Enter
    ''' </summary>
    Private Sub TxtDOLGNOST_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtDOLGNOST.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub txtTELEFON_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtTELEFON.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub cmbMonth_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbYear_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    Private Sub cmbResidents_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtDATE_MAKE_LostFocus(sender As Object, e As System.EventArgs) Handles TxtDATE_MAKE.LostFocus
        ' The date text is filtered on every change and formatted through Common when focus
        ' leaves. Both calls work directly on TxtDATE_MAKE.
        Common.FormatInputDate(Me.TxtDATE_MAKE, True)
    End Sub

    Private Sub TxtDATE_MAKE_TextChanged(sender As Object, e As System.EventArgs) Handles TxtDATE_MAKE.TextChanged
        Common.FiltrInputDate(Me.TxtDATE_MAKE)
    End Sub

    ''' <summary>
    ''' Нажали кнопку поиска
    ''' </summary>
    ''' <param name="sender">btnFindResident</param>
    Private Sub btnFindResident_Click(sender As Object, e As System.EventArgs) Handles btnFindResident.Click
        ' Passes the search over cmbResidents and DS_Residents, keyed by "RESIDENT", to FindInCmb.
        FindInCmb(Me.cmbResidents, True, True, "RESIDENT", DS_Residents)
    End Sub

End Class

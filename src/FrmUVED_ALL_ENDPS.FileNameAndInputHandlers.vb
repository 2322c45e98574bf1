' Builds an output file name for each row of the residents grid from saved naming settings, and
' handles keyboard navigation, date entry and a few dialogs on the form. ReadTunerFileName fills
' the shared structFileNameUVED_ALL_ENDPS from the INI file, falling back to a default layout, and
' MakeFileNameUVED later reads that structure together with the row's cells, so the read must
' happen before any name is built. Each checked item contributes one piece, in list order, and the
' joined text is passed to VK.AddAccountNumber before ".DOC" is appended. Date text boxes filter
' input while typing and format it on losing focus; month-picker buttons write a chosen date back
' only when one was returned.
Imports System.Drawing.Printing
Imports ClosedXML.Excel
Imports BCCAS.Data
Partial Public Class FrmUVED_ALL_ENDPS
    Inherits System.Windows.Forms.Form

#Region "Объявления"

#End Region

#Region "Создание имени файла счет-справки"
    ''' <summary>
    ''' Resets the naming structure, then loads it from the INI file. Returns False after showing an
    ''' error if any read or conversion throws; the settings are then left partly loaded and the
    ''' default layout below is not applied.
    ''' </summary>
    Private Function ReadTunerFileName() As Boolean
        Dim ii As Integer = 0
        Dim ss As String = ""

        ' Arrays of one element (UBound 0) act as the "no items read" marker checked after the Try
        ' block.
        ReDim structFileNameUVED_ALL_ENDPS.ITEM_NAME(0)
        ReDim structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(0)
        structFileNameUVED_ALL_ENDPS.FreeText1 = ""
        structFileNameUVED_ALL_ENDPS.FreeText2 = ""
        structFileNameUVED_ALL_ENDPS.FreeText3 = ""
        structFileNameUVED_ALL_ENDPS.FreeText4 = ""
        structFileNameUVED_ALL_ENDPS.FreeText5 = ""
        structFileNameUVED_ALL_ENDPS.FreeText6 = ""
        structFileNameUVED_ALL_ENDPS.FreeText7 = ""
        structFileNameUVED_ALL_ENDPS.PADL_NPP_CHEKED = True
        structFileNameUVED_ALL_ENDPS.NPP_COUNT_SYMBOLS = 5
        structFileNameUVED_ALL_ENDPS.FORMAT_D_REFER = 0
        structFileNameUVED_ALL_ENDPS.FORMAT_CURRENT_DATE = 0
        structFileNameUVED_ALL_ENDPS.BASE_NUMBER = ""
        structFileNameUVED_ALL_ENDPS.INN = ""
        structFileNameUVED_ALL_ENDPS.NAMER = ""
        structFileNameUVED_ALL_ENDPS.E_MAIL = ""

        Try
            'Чтение предыдущих настроек
            'для пользователя
            ii = 0
            ' Reads ITEM_NAME0/ITEM_CHEKED0, ITEM_NAME1/ITEM_CHEKED1 and so on, stopping at the
            ' first empty value or after index 100. Example: keys for 0 and 1 exist, key 2 is
            ' empty, so ITEM_NAME ends with UBound 2 and MakeFileNameUVED walks indices 0 and 1.
            Do
                ss = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_ITEM_NAME" + ii.ToString.Trim, gBCCASSETFileName)
                If ss.Trim.Length <= 0 Then
                    Exit Do
                End If
                ' Growing to ii + 1 keeps earlier entries and leaves one spare slot at the end, so
                ' UBound equals the number of names read; MakeFileNameUVED relies on this by
                ' stopping at UBound - 1.
                ReDim Preserve structFileNameUVED_ALL_ENDPS.ITEM_NAME(ii + 1)
                structFileNameUVED_ALL_ENDPS.ITEM_NAME(ii) = ss.Trim

                ss = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_ITEM_CHEKED" + ii.ToString.Trim, gBCCASSETFileName)
                If ss.Trim.Length <= 0 Then
                    Exit Do
                End If
                ReDim Preserve structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(ii + 1)
                ' Only the text "1" marks an item as checked; any other value gives False.
                structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(ii) = IIf(ss.Trim = "1", True, False)

                ii = ii + 1
            Loop While ii <= 100


            'Произвольный текст 1
            structFileNameUVED_ALL_ENDPS.FreeText1 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_FREETEXT1", gBCCASSETFileName)
            structFileNameUVED_ALL_ENDPS.FreeText2 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_FREETEXT2", gBCCASSETFileName)
            structFileNameUVED_ALL_ENDPS.FreeText3 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_FREETEXT3", gBCCASSETFileName)
            structFileNameUVED_ALL_ENDPS.FreeText4 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_FREETEXT4", gBCCASSETFileName)
            structFileNameUVED_ALL_ENDPS.FreeText5 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_FREETEXT5", gBCCASSETFileName)
            structFileNameUVED_ALL_ENDPS.FreeText6 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_FREETEXT6", gBCCASSETFileName)
            structFileNameUVED_ALL_ENDPS.FreeText7 = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_FREETEXT7", gBCCASSETFileName)

            ' Unless the stored value is "1" the flag becomes False here, so the True set above
            ' does not survive this read.
            ss = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_PADL_NPP_CHEKED", gBCCASSETFileName)
            structFileNameUVED_ALL_ENDPS.PADL_NPP_CHEKED = IIf(ss.Trim = "1", True, False)

            ' Numeric settings keep their defaults when the key is blank; non-numeric text makes
            ' Convert.ToInt32 throw, which ends loading in the Catch block.
            ss = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_NPP_COUNT_SYMBOLS", gBCCASSETFileName)
            If ss.Trim.Length > 0 Then
                structFileNameUVED_ALL_ENDPS.NPP_COUNT_SYMBOLS = Convert.ToInt32(ss.Trim)
            End If

            ss = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_FORMAT_D_REFER", gBCCASSETFileName)
            If ss.Trim.Length > 0 Then
                structFileNameUVED_ALL_ENDPS.FORMAT_D_REFER = Convert.ToInt32(ss.Trim)
            End If

            ss = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If ss.Trim.Length > 0 Then
                structFileNameUVED_ALL_ENDPS.FORMAT_CURRENT_DATE = Convert.ToInt32(ss.Trim)
            End If

            structFileNameUVED_ALL_ENDPS.BASE_NUMBER = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_BASE_NUMBER", gBCCASSETFileName)
            structFileNameUVED_ALL_ENDPS.INN = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_INN", gBCCASSETFileName)

            ' Only NAMER is trimmed and kept only when non-blank; the other text settings are
            ' stored exactly as read, so free texts may keep leading or trailing spaces.
            ss = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_NAMER_TEXT", gBCCASSETFileName)
            If ss.Trim.Length > 0 Then

                structFileNameUVED_ALL_ENDPS.NAMER = ss.Trim
            End If

            structFileNameUVED_ALL_ENDPS.E_MAIL = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_ENDPS_E_MAIL", gBCCASSETFileName)

        Catch ex As Exception
            ReadTunerFileName = False
            MsgError("Ошибка при чтении настроек имени файла." + vbNewLine + ex.ToString, "Сообщение об ошибке")
            Exit Function
        End Try

        ' No item names were read, so a default list of 12 items (indices 0 to 11) is built with
        ' arrays of 13, keeping the spare last slot. With these defaults a name is free text 1,
        ' the date in format 0, "_", then the INN.
        If UBound(structFileNameUVED_ALL_ENDPS.ITEM_NAME) = 0 Then
            ReDim structFileNameUVED_ALL_ENDPS.ITEM_NAME(12)
            ReDim structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(12)
            structFileNameUVED_ALL_ENDPS.ITEM_NAME(0) = "Произвольный текст 1"
            structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(0) = True
            ' Only the free texts used by the default layout are overwritten; the others keep
            ' whatever was read from the INI file.
            structFileNameUVED_ALL_ENDPS.FreeText1 = "ПИСЬМО_ИСТЕКШИЕ_УК_"

            structFileNameUVED_ALL_ENDPS.ITEM_NAME(1) = "Текущая дата"
            structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(1) = True
            ' The date format is forced back to 0 even if the INI file held another value.
            structFileNameUVED_ALL_ENDPS.FORMAT_CURRENT_DATE = 0

            structFileNameUVED_ALL_ENDPS.ITEM_NAME(2) = "Произвольный текст 2"
            structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(2) = True
            structFileNameUVED_ALL_ENDPS.FreeText2 = "_"

            structFileNameUVED_ALL_ENDPS.ITEM_NAME(3) = "ИНН Клиента Банка"
            structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(3) = True

            structFileNameUVED_ALL_ENDPS.ITEM_NAME(4) = "Базовый идентификатор Клиента Банка"
            structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(4) = False

            structFileNameUVED_ALL_ENDPS.ITEM_NAME(5) = "Краткое наименование Клиента Банка"
            structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(5) = False

            structFileNameUVED_ALL_ENDPS.ITEM_NAME(6) = "Произвольный текст 3"
            structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(6) = False

            structFileNameUVED_ALL_ENDPS.ITEM_NAME(7) = "Произвольный текст 4"
            structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(7) = False

            structFileNameUVED_ALL_ENDPS.ITEM_NAME(8) = "Произвольный текст 5"
            structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(8) = False

            structFileNameUVED_ALL_ENDPS.ITEM_NAME(9) = "Произвольный текст 6"
            structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(9) = False

            structFileNameUVED_ALL_ENDPS.ITEM_NAME(10) = "Произвольный текст 7"
            structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(10) = False

            structFileNameUVED_ALL_ENDPS.ITEM_NAME(11) = "E-mail Клиента Банка"
            structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(11) = False
        End If

        ReadTunerFileName = True
    End Function
    ''' <summary>
    ''' Builds the name for one grid row. Items are matched by their exact display text, so a name
    ''' that fits no Case contributes nothing; unchecked items are skipped. The result depends on
    ''' the state left by ReadTunerFileName and on intRowIndex being a valid row of GridDoc.
    ''' </summary>
    Private Function MakeFileNameUVED(ByVal intRowIndex As Integer) As String
        Dim ii As Integer = 0
        Dim ss As String = ""
        Dim s As String = ""

        For ii = 0 To UBound(structFileNameUVED_ALL_ENDPS.ITEM_NAME) - 1
            If structFileNameUVED_ALL_ENDPS.ITEM_CHEKED(ii) = True Then
                s = structFileNameUVED_ALL_ENDPS.ITEM_NAME(ii)
                Select Case s
                    Case "Базовый идентификатор Клиента Банка"
                        ' The row's own TELEX cell wins; the stored BASE_NUMBER is used only when
                        ' the cell is blank, and if both are blank nothing is added.
                        If GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_ENDPS.BASE_NUMBER.Trim.Length > 0 Then ss = ss + structFileNameUVED_ALL_ENDPS.BASE_NUMBER.Trim
                        Else
                            ss = ss + GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
                        End If

                    Case "ИНН Клиента Банка"
                        ' Same rule for the INN: cell value first, stored INN as fallback, neither
                        ' passed through GetWriteFileName.
                        If GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_ENDPS.INN.Trim.Length > 0 Then ss = ss + structFileNameUVED_ALL_ENDPS.INN.Trim
                        Else
                            ss = ss + GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
                        End If

                    Case "Текущая дата"
                        ' Values 0 to 7 pick one of the Common date formatters; any other value
                        ' adds nothing. Now is read on each call, so names built seconds apart can
                        ' differ in the time-based formats.
                        Select Case structFileNameUVED_ALL_ENDPS.FORMAT_CURRENT_DATE
                            Case 0
                                ss = ss + Common.FormatDateForYYYY_MM_DD(Now)

                            Case 1
                                ss = ss + Common.FormatDateForDD_MM_YYYY(Now)

                            Case 2
                                ss = ss + Common.FormatDateForYYYYMMDD(Now)

                            Case 3
                                ss = ss + Common.FormatDateForDDMMYYYY(Now)

                            Case 4
                                ss = ss + Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now)

                            Case 5
                                ss = ss + Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now)

                            Case 6
                                ss = ss + Common.FormatDateForYYYYMMDDHHMMSS(Now)

                            Case 7
                                ss = ss + Common.FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select

                    Case "Краткое наименование Клиента Банка"
                        ' Three-step fallback: the NAMER_S cell, then the stored NAMER setting,
                        ' then the NAMER cell. Each choice goes through GetWriteFileName before
                        ' being appended.
                        If GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim.Length = 0 Then

                            If structFileNameUVED_ALL_ENDPS.NAMER.Trim.Length > 0 Then
                                ss = ss + GetWriteFileName(structFileNameUVED_ALL_ENDPS.NAMER.Trim)
                            Else
                                ss = ss + GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim)
                            End If
                        Else
                            ss = ss + GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim)
                        End If

                    Case "E-mail Клиента Банка"
                        ' The e-mail cell value is passed through GetWriteFileName, while the
                        ' stored E_MAIL fallback is appended as it is.
                        If GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_ENDPS.E_MAIL.Trim.Length > 0 Then ss = ss + structFileNameUVED_ALL_ENDPS.E_MAIL.Trim
                        Else
                            ss = ss + GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim)
                        End If

                    ' Free texts are appended untrimmed, which lets a text such as the default "_"
                    ' act as a separator between pieces.
                    Case "Произвольный текст 1"
                        ss = ss + structFileNameUVED_ALL_ENDPS.FreeText1
                    Case "Произвольный текст 2"
                        ss = ss + structFileNameUVED_ALL_ENDPS.FreeText2
                    Case "Произвольный текст 3"
                        ss = ss + structFileNameUVED_ALL_ENDPS.FreeText3
                    Case "Произвольный текст 4"
                        ss = ss + structFileNameUVED_ALL_ENDPS.FreeText4
                    Case "Произвольный текст 5"
                        ss = ss + structFileNameUVED_ALL_ENDPS.FreeText5
                    Case "Произвольный текст 6"
                        ss = ss + structFileNameUVED_ALL_ENDPS.FreeText6
                    Case "Произвольный текст 7"
                        ss = ss + structFileNameUVED_ALL_ENDPS.FreeText7
                End Select
            End If
        Next

        ' RESIDENT_ID is converted with CInt, so a blank or non-numeric cell throws here. Example
        ' with defaults: the joined text "ПИСЬМО_ИСТЕКШИЕ_УК_" + date + "_" + INN is handed to
        ' VK.AddAccountNumber with the bank ID, and ".DOC" is added to what it returns.
        MakeFileNameUVED = VK.AddAccountNumber(BCCAS.Current.Bank.ID, CInt(GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").Value), ss) + ".DOC"

    End Function

#End Region

#Region "Настройка реквизитов резидентов"

    ''' <summary>
    ''' Opens the resident details settings dialog modally, passing this form's filter flags as
    ''' Int16 values and the report name.
    ''' </summary>
    Private Sub btnTunerRekvResident_Click(sender As Object, e As EventArgs) Handles btnTunerRekvResident.Click
        Dim frm As New FrmUVED_TunerRekvResident
        frm.Parent_Form = Me.Name
        frm.PR_NOTREZ = Convert.ToInt16(PR_NOTREZ)
        frm.PR_REZ = Convert.ToInt16(PR_REZ)
        frm.TYPE_B = Convert.ToInt16(TYPE_B)
        frm.TYPE_F = Convert.ToInt16(TYPE_F)
        frm.TYPE_I = Convert.ToInt16(TYPE_I)
        frm.TYPE_P = Convert.ToInt16(TYPE_P)
        frm.TYPE_U = Convert.ToInt16(TYPE_U)
        frm.NameReport = NameReport.Trim
        frm.ShowDialog()
        frm.Dispose()

        ' Runs after the dialog is closed and disposed, so this form rereads the resident details
        ' from the INI file whatever the dialog did.
        ReadFromIniRekvResident()
    End Sub

    Private Sub btnTunerHelp_Click(sender As Object, e As EventArgs) Handles btnTunerHelp.Click
        ViewHelp("TEMPLATE_UVED_ALL_ENDPS_181I.htm")
    End Sub
#End Region

#Region "Обработка нажатия Enter"
    Private Sub cmbKodContract_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbKodContract.KeyDown
        ' Marking the key handled keeps the control from processing Enter itself; focus then moves
        ' to the next tab stop, searching nested controls and wrapping past the last one.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both end-date boxes; sender is passed on, so focus moves on from
    ''' whichever box received Enter.
    ''' </summary>
    Private Sub txtD_END_END_KeyDown(sender As Object, e As KeyEventArgs) Handles txtD_END_END.KeyDown, txtD_END_END_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub CmbStatusUved_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbStatusUved.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter here jumps straight to txtD_CALC instead of following the tab order.
            e.Handled = True
            txtD_CALC.Focus()
        End If
    End Sub
#End Region

#Region "Обработка ввода дат"

    ''' <summary>
    ''' Raised by both end-date boxes, but it always formats txtD_END_END_PO whichever box lost
    ''' focus.
    ''' </summary>
    Private Sub txtD_END_END_LostFocus(sender As Object, e As EventArgs) Handles txtD_END_END.LostFocus, txtD_END_END_PO.LostFocus
        FormatInputDate(txtD_END_END_PO)
    End Sub

    ''' <summary>
    ''' Likewise always filters txtD_END_END_PO, whichever of the two boxes changed.
    ''' </summary>
    Private Sub txtD_END_END_TextChanged(sender As Object, e As EventArgs) Handles txtD_END_END.TextChanged, txtD_END_END_PO.TextChanged
        FiltrInputDate(txtD_END_END_PO)
    End Sub

    Private Sub txtD_CALC_KeyDown(sender As Object, e As KeyEventArgs) Handles txtD_CALC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the calculation date box jumps straight to TxtFIO.
            TxtFIO.Focus()
        End If
    End Sub

    Private Sub txtD_CALC_LostFocus(sender As Object, e As EventArgs) Handles txtD_CALC.LostFocus
        ' Formatting on losing focus complements the filtering done on every text change below.
        FormatInputDate(txtD_CALC)
    End Sub

    Private Sub txtD_CALC_TextChanged(sender As Object, e As EventArgs) Handles txtD_CALC.TextChanged
        FiltrInputDate(txtD_CALC)
    End Sub

    ''' <summary>
    ''' Opens the month picker seeded with the current txtD_END_BEG text; this button updates
    ''' txtD_END_BEG.
    ''' </summary>
    Private Sub btnMonth_D_END_C_Click(sender As Object, e As EventArgs) Handles btnMonth_D_END_C.Click
        Dim frm As FrmMonth
        Dim sDate As String

        sDate = txtD_END_BEG.Text.Trim
        frm = New FrmMonth(sDate, False)

        frm.ShowDialog()
        ' An empty result from the picker keeps the existing text, so closing it without a choice
        ' changes nothing.
        txtD_END_BEG.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, txtD_END_BEG.Text)
    End Sub

    Private Sub btnMonth_D_END_PO_Click(sender As Object, e As EventArgs) Handles btnMonth_D_END_PO.Click
        Dim frm As FrmMonth
        Dim sDate As String

        ' Same pattern for the end-of-range box: seed from its text, write back only a non-empty
        ' result.
        sDate = txtD_END_END_PO.Text.Trim
        frm = New FrmMonth(sDate, False)

        frm.ShowDialog()
        txtD_END_END_PO.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, txtD_END_END_PO.Text)
    End Sub

    Private Sub btnMonth_DATE_MAKE_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_MAKE.Click
        Dim frm As FrmMonth
        Dim sDate As String

        ' Same pattern for the creation date box.
        sDate = TxtDATE_MAKE.Text.Trim
        frm = New FrmMonth(sDate, False)

        frm.ShowDialog()
        TxtDATE_MAKE.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, TxtDATE_MAKE.Text)
    End Sub

#End Region

#Region "Преобразование в Документ Word"
    Private Sub chkboxToFile_CheckedChanged(sender As Object, e As EventArgs) Handles chkboxToFile.CheckedChanged
        ' The DOC/PDF choice can be changed only while output to a file is checked.
        rbtnDOC.Enabled = chkboxToFile.Checked
        rbtnPDF.Enabled = chkboxToFile.Checked
    End Sub
#End Region

#Region "Грид с резидентами"

    Private Sub GridDoc_CurrentCellChanged(sender As Object, e As EventArgs) Handles GridDoc.CurrentCellChanged
        ' With no current row the labels keep their previous text.
        If GridDoc.CurrentRow Is Nothing Then Exit Sub
        ' Shows the 1-based position and the total, e.g. the third of 10 rows gives "3 / 10"; an
        ' empty grid shows "0 / 0".
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

        ' IIf evaluates both arguments, so the NAMER cell is read even when GridDocCount is 0;
        ' only the label text depends on the count.
        LbNAMER.Text = IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)


    End Sub
#End Region

#Region "Обработка нажатия Enter"
    ''' <summary>
    ''' Enter in the creation date box moves to the next tab stop like the other fields.
    ''' </summary>
    Private Sub TxtDATE_Z_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtDATE_MAKE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Same Enter-to-next-control behaviour for the name field.
    ''' </summary>
    Private Sub TxtFIO_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Same Enter-to-next-control behaviour for the position field.
    ''' </summary>
    Private Sub TxtDOLGNOST_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtDOLGNOST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Same Enter-to-next-control behaviour for the phone field.
    ''' </summary>
    Private Sub txtTELEFON_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Same Enter-to-next-control behaviour for the residents combo box.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Handles the start-of-range date box despite its method name.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown(sender As Object, e As KeyEventArgs) Handles txtD_END_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_END_BEG_LostFocus(sender As Object, e As EventArgs) Handles txtD_END_BEG.LostFocus
        ' Formats the start date on losing focus, as with the other date boxes.
        FormatInputDate(txtD_END_BEG)
    End Sub

    Private Sub txtD_END_BEG_BEG_TextChanged(sender As Object, e As EventArgs) Handles txtD_END_BEG.TextChanged
        ' Filters the start date as it is typed.
        FiltrInputDate(txtD_END_BEG)
    End Sub

#End Region

#Region "Обработка ввода дат"
    Private Sub TxtDATE_MAKE_LostFocus(sender As Object, e As EventArgs) Handles TxtDATE_MAKE.LostFocus
        ' Formats the creation date on losing focus.
        FormatInputDate(TxtDATE_MAKE)
    End Sub

    Private Sub TxtDATE_MAKE_TextChanged(sender As Object, e As EventArgs) Handles TxtDATE_MAKE.TextChanged
        ' Filters the creation date as it is typed.
        FiltrInputDate(TxtDATE_MAKE)
    End Sub

#End Region

    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click
        ' Searches the residents combo box using the "RESIDENT" field of DS_Residents.
        FindInCmb(cmbResidents, True, True, "RESIDENT", DS_Residents)
    End Sub
End Class

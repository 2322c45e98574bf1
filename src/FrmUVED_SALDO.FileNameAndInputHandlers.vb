' Loads the notice file-naming settings from the application INI file into
' structFileNameUVED_SALDO, builds a per-row output file name from those settings and the grid's
' cell values, and wires the form's small input handlers. MakeFileNameUVED walks the ITEM_NAME and
' ITEM_CHEKED arrays that ReadTunerFileName fills, so the settings need to be loaded first for the
' configured item order to take effect. Both arrays keep one spare slot past the last real item,
' and the name builder's loop relies on that. The remaining handlers move focus on Enter, filter
' and format the date boxes, and open helper dialogs.
Imports BCCAS
Imports BCCAS.Current
Imports BCCAS.Current.Bank
Imports BCCAS.Data
Imports BCCAS.Utility.Converters
Imports System.Drawing.Printing

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmUVED_SALDO
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------
    'ReadTunerFileName = Прочитать настройки Имени файла из файла настроек
    '-----------------------------------------------------------
    Private Function ReadTunerFileName() As Boolean
        ' Stays True unless an exception is caught while reading the INI keys; the caller gets
        ' False in that case.
        Dim blnRet As Boolean = True
        Dim i As Integer = 0
        Dim str_In As String = ""

        ' настройка по умолчанию
        '----------------------------
        ReDim structFileNameUVED_SALDO.ITEM_NAME(0)
        ' Both arrays are reset to a single element (upper bound 0); an upper bound still at 0
        ' after the read loop means no items were found and triggers the built-in layout at the
        ' end.
        ReDim structFileNameUVED_SALDO.ITEM_CHEKED(0)

        ' The length checks below keep these defaults only for NPP_COUNT_SYMBOLS, the two date
        ' formats and NAMER; the free texts, BASE_NUMBER, INN, E_MAIL and the padding flag are
        ' overwritten with whatever the INI read returns.
        structFileNameUVED_SALDO.FreeText1 = ""
        structFileNameUVED_SALDO.FreeText2 = ""
        structFileNameUVED_SALDO.FreeText3 = ""
        structFileNameUVED_SALDO.FreeText4 = ""
        structFileNameUVED_SALDO.FreeText5 = ""
        structFileNameUVED_SALDO.FreeText6 = ""
        structFileNameUVED_SALDO.FreeText7 = ""
        structFileNameUVED_SALDO.PADL_NPP_CHEKED = True
        structFileNameUVED_SALDO.NPP_COUNT_SYMBOLS = 5
        structFileNameUVED_SALDO.FORMAT_D_REFER = 0
        structFileNameUVED_SALDO.FORMAT_CURRENT_DATE = 0
        structFileNameUVED_SALDO.BASE_NUMBER = ""
        structFileNameUVED_SALDO.INN = ""
        structFileNameUVED_SALDO.NAMER = ""
        structFileNameUVED_SALDO.E_MAIL = ""
        Try
            ' Reads numbered key pairs (ITEM_NAME0/ITEM_CHEKED0, ITEM_NAME1/ITEM_CHEKED1, ...) up
            ' to index 100 and stops at the first empty name or flag, so the stored order becomes
            ' the order of parts in the file name.
            For i = 0 To 100
                str_In = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_ITEM_NAME" & i.ToString.Trim, gBCCASSETFileName)
                If str_In.Trim.Length > 0 Then
                    ' Growing to i + 1 keeps one unused slot after the last name: with three names
                    ' found, the upper bound is 3 and slots 0 to 2 hold data, which is why
                    ' MakeFileNameUVED loops only to UBound - 1.
                    ReDim Preserve structFileNameUVED_SALDO.ITEM_NAME(i + 1)
                    structFileNameUVED_SALDO.ITEM_NAME(i) = str_In.Trim
                Else
                    Exit For
                End If
                str_In = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_ITEM_CHEKED" & i.ToString.Trim, gBCCASSETFileName)
                ' If a name is found but its flag is empty, the loop exits with ITEM_CHEKED one
                ' slot shorter than ITEM_NAME; the name's flag slot still exists with the default
                ' False, so that item is skipped when names are built.
                If str_In.Trim.Length > 0 Then
                    ReDim Preserve structFileNameUVED_SALDO.ITEM_CHEKED(i + 1)
                    ' Only the exact text "1" counts as checked; any other value reads as False.
                    structFileNameUVED_SALDO.ITEM_CHEKED(i) = CBool(IIf(str_In.Trim = "1", True, False))
                Else
                    Exit For
                End If
            Next i
            structFileNameUVED_SALDO.FreeText1 = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_FREETEXT1", gBCCASSETFileName)
            structFileNameUVED_SALDO.FreeText2 = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_FREETEXT2", gBCCASSETFileName)
            structFileNameUVED_SALDO.FreeText3 = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_FREETEXT3", gBCCASSETFileName)
            structFileNameUVED_SALDO.FreeText4 = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_FREETEXT4", gBCCASSETFileName)
            structFileNameUVED_SALDO.FreeText5 = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_FREETEXT5", gBCCASSETFileName)
            structFileNameUVED_SALDO.FreeText6 = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_FREETEXT6", gBCCASSETFileName)
            structFileNameUVED_SALDO.FreeText7 = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_FREETEXT7", gBCCASSETFileName)

            str_In = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_PADL_NPP_CHEKED", gBCCASSETFileName)
            ' This read has no length guard, so a missing or non-"1" value sets the flag to False
            ' even though the default above was True.
            structFileNameUVED_SALDO.PADL_NPP_CHEKED = CBool(IIf(str_In.Trim = "1", True, False))
            str_In = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_NPP_COUNT_SYMBOLS", gBCCASSETFileName)
            If str_In.Trim.Length > 0 Then
                ' Non-numeric text makes Convert.ToInt32 throw; the Catch then returns False, the
                ' keys after this one are not read, and the default item layout below is not
                ' applied.
                structFileNameUVED_SALDO.NPP_COUNT_SYMBOLS = Convert.ToInt32(str_In.Trim)
            End If
            str_In = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_FORMAT_D_REFER", gBCCASSETFileName)
            If str_In.Trim.Length > 0 Then
                structFileNameUVED_SALDO.FORMAT_D_REFER = Convert.ToInt32(str_In.Trim)
            End If
            str_In = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If str_In.Trim.Length > 0 Then
                structFileNameUVED_SALDO.FORMAT_CURRENT_DATE = Convert.ToInt32(str_In.Trim)
            End If
            structFileNameUVED_SALDO.BASE_NUMBER = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_BASE_NUMBER", gBCCASSETFileName)
            structFileNameUVED_SALDO.INN = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_INN", gBCCASSETFileName)
            str_In = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_NAMER_TEXT", gBCCASSETFileName)
            If str_In.Trim.Length > 0 Then
                structFileNameUVED_SALDO.NAMER = str_In.Trim
            End If
            structFileNameUVED_SALDO.E_MAIL = INIFILES.GetPrivateIni(gAppName, "UVED_SALDO_E_MAIL", gBCCASSETFileName)


        Catch ex As Exception
            blnRet = False
            ' Returning here skips the default-layout block, so after a failed read the arrays
            ' hold only what was read before the error.
            MsgError("Ошибка при чтении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            Return blnRet
        End Try
        ' настройка по умолчанию
        '-----------------------------
        If UBound(structFileNameUVED_SALDO.ITEM_NAME) = 0 Then
            ' Runs only when no item names were read. It installs a 14-item layout with the usual
            ' spare slot (upper bound 14, slot 14 unused) and also overwrites FreeText1 to
            ' FreeText4 and the two format values read above. Only free text 1, current date, free
            ' text 2 and the client INN are checked, so the default name is FreeText1, then the
            ' date in format 0, then "_", then the INN.
            ReDim structFileNameUVED_SALDO.ITEM_NAME(14)
            ReDim structFileNameUVED_SALDO.ITEM_CHEKED(14)
            structFileNameUVED_SALDO.ITEM_NAME(0) = "Произвольный текст 1"
            structFileNameUVED_SALDO.ITEM_CHEKED(0) = True
            structFileNameUVED_SALDO.FreeText1 = "УВЕДОМЛЕНИЕ_САЛЬДО_"

            structFileNameUVED_SALDO.ITEM_NAME(1) = "Текущая дата"
            structFileNameUVED_SALDO.ITEM_CHEKED(1) = True
            structFileNameUVED_SALDO.FORMAT_CURRENT_DATE = 0

            structFileNameUVED_SALDO.ITEM_NAME(2) = "Произвольный текст 2"
            structFileNameUVED_SALDO.ITEM_CHEKED(2) = True
            structFileNameUVED_SALDO.FreeText2 = "_"

            structFileNameUVED_SALDO.ITEM_NAME(3) = "ИНН Клиента Банка"
            structFileNameUVED_SALDO.ITEM_CHEKED(3) = True

            structFileNameUVED_SALDO.ITEM_NAME(4) = "Произвольный текст 3"
            structFileNameUVED_SALDO.ITEM_CHEKED(4) = False
            structFileNameUVED_SALDO.FreeText3 = "_"

            structFileNameUVED_SALDO.ITEM_NAME(5) = "Номер платежа"
            structFileNameUVED_SALDO.ITEM_CHEKED(5) = False
            structFileNameUVED_SALDO.PADL_NPP_CHEKED = True
            structFileNameUVED_SALDO.NPP_COUNT_SYMBOLS = 5

            structFileNameUVED_SALDO.ITEM_NAME(6) = "Произвольный текст 4"
            structFileNameUVED_SALDO.ITEM_CHEKED(6) = False
            structFileNameUVED_SALDO.FreeText4 = "_"

            structFileNameUVED_SALDO.ITEM_NAME(7) = "Дата платежа"
            structFileNameUVED_SALDO.ITEM_CHEKED(7) = False
            structFileNameUVED_SALDO.FORMAT_D_REFER = 0

            structFileNameUVED_SALDO.ITEM_NAME(8) = "Базовый идентификатор Клиента Банка"
            structFileNameUVED_SALDO.ITEM_CHEKED(8) = False

            structFileNameUVED_SALDO.ITEM_NAME(9) = "Краткое наименование Клиента Банка"
            structFileNameUVED_SALDO.ITEM_CHEKED(9) = False

            structFileNameUVED_SALDO.ITEM_NAME(10) = "Произвольный текст 5"
            structFileNameUVED_SALDO.ITEM_CHEKED(10) = False

            structFileNameUVED_SALDO.ITEM_NAME(11) = "Произвольный текст 6"
            structFileNameUVED_SALDO.ITEM_CHEKED(11) = False

            structFileNameUVED_SALDO.ITEM_NAME(12) = "Произвольный текст 7"
            structFileNameUVED_SALDO.ITEM_CHEKED(12) = False

            structFileNameUVED_SALDO.ITEM_NAME(13) = "E-mail Клиента Банка"
            structFileNameUVED_SALDO.ITEM_CHEKED(13) = False

        End If
        ' Reaches here only on a successful read, so this always returns True.
        Return blnRet
    End Function

    '-----------------------------------------------------------
    'MakeFileNameUVED = Сформировать имя файла УВЕДОМЛЕНИЕ для записи по настройкам
    '-----------------------------------------------------------
    Private Function MakeFileNameUVED(ByVal intRowIndex As Integer) As String
        ' The name pieces are collected in str_In; strFileName receives the final result only
        ' after AddAccountNumber and the extension are applied.
        Dim strFileName As String = ""
        Dim i As Integer = 0
        Dim str_In As String = ""

        ' Visits items in their stored order and appends the text of each checked one. The match
        ' is on the exact item name string, so a renamed item matches no Case and adds nothing.
        For i = 0 To UBound(structFileNameUVED_SALDO.ITEM_NAME) - 1
            If structFileNameUVED_SALDO.ITEM_CHEKED(i) Then

                ' Items with no Case here, such as the payment number and payment date entries of
                ' the default list, add nothing even when checked.
                Select Case structFileNameUVED_SALDO.ITEM_NAME(i)

                    Case "Базовый идентификатор Клиента Банка"
                        ' The row's TELEX cell takes priority; the configured BASE_NUMBER is used
                        ' only when the cell is blank, and if both are blank nothing is appended.
                        If GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_SALDO.BASE_NUMBER.Trim.Length > 0 Then
                                str_In = str_In & structFileNameUVED_SALDO.BASE_NUMBER.Trim
                            End If
                        Else
                            str_In = str_In & GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
                        End If

                    Case "ИНН Клиента Банка"
                        ' Same priority as for TELEX: the row's INN cell first, the configured INN
                        ' second, nothing if both are blank. The value is appended without passing
                        ' through GetWriteFileName.
                        If GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_SALDO.INN.Trim.Length > 0 Then
                                str_In = str_In & structFileNameUVED_SALDO.INN.Trim
                            End If
                        Else
                            str_In = str_In & GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
                        End If

                    Case "Текущая дата"
                        ' Values 0 to 7 select one of eight formatters applied to Now; any other
                        ' value appends nothing for this item.
                        Select Case structFileNameUVED_SALDO.FORMAT_CURRENT_DATE
                            Case 0
                                str_In = str_In & FormatDateForYYYY_MM_DD(Now)
                            Case 1
                                str_In = str_In & FormatDateForDD_MM_YYYY(Now)
                            Case 2
                                str_In = str_In & FormatDateForYYYYMMDD(Now)
                            Case 3
                                str_In = str_In & FormatDateForDDMMYYYY(Now)
                            Case 4
                                str_In = str_In & FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5
                                str_In = str_In & FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6
                                str_In = str_In & FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7
                                str_In = str_In & FormatDateForDDMMYYYYHHMMSS(Now)
                            Case Else
                        End Select

                    Case "Краткое наименование Клиента Банка"
                        ' Three-level fallback: the short name NAMER_S, then the configured NAMER,
                        ' then the row's full NAMER cell. Each choice goes through
                        ' GetWriteFileName before it is appended.
                        If GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_SALDO.NAMER.Trim.Length > 0 Then
                                str_In = str_In & GetWriteFileName(structFileNameUVED_SALDO.NAMER.Trim)
                            Else
                                str_In = str_In & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim)
                            End If
                        Else
                            str_In = str_In & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim)
                        End If

                    Case "E-mail Клиента Банка"
                        ' The row's E_MAIL value goes through GetWriteFileName, but the configured
                        ' fallback is appended as stored.
                        If GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_SALDO.E_MAIL.Trim.Length > 0 Then
                                str_In = str_In & structFileNameUVED_SALDO.E_MAIL.Trim
                            End If
                        Else
                            str_In = str_In & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim)
                        End If

                    Case "Произвольный текст 1"
                        ' Free texts are appended untrimmed, so the separators in the default
                        ' layout (the "_" values) survive.
                        str_In = str_In & structFileNameUVED_SALDO.FreeText1
                    Case "Произвольный текст 2"
                        str_In = str_In & structFileNameUVED_SALDO.FreeText2
                    Case "Произвольный текст 3"
                        str_In = str_In & structFileNameUVED_SALDO.FreeText3
                    Case "Произвольный текст 4"
                        str_In = str_In & structFileNameUVED_SALDO.FreeText4
                    Case "Произвольный текст 5"
                        str_In = str_In & structFileNameUVED_SALDO.FreeText5
                    Case "Произвольный текст 6"
                        str_In = str_In & structFileNameUVED_SALDO.FreeText6
                    Case "Произвольный текст 7"
                        str_In = str_In & structFileNameUVED_SALDO.FreeText7
                    Case Else
                End Select
            End If
        Next i
        ' RESIDENT_ID is cast with CInt and passed with Bank.ID to AddAccountNumber together with
        ' the assembled text; the extension added here is always ".DOC".
        strFileName = AddAccountNumber(Bank.ID, CInt(GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").Value), str_In) & ".DOC"
        Return strFileName
    End Function

    Private Sub btnTunerHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerHelp.Click
        ' Opens the help page for the notice template settings.
        ViewHelp("TEMPLATE_UVED_SALDO_181I.htm")
    End Sub

    Private Sub btnTunerRekvResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTunerRekvResident.Click

        ' Passes the form's name, the current resident and client-type filter values (converted to
        ' Int16) and the trimmed report name to the requisites settings dialog.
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
        ' Re-reads the resident requisites from the INI file after the modal dialog returns,
        ' whatever its result.
        ReadFromIniRekvResident()
    End Sub

    Private Sub cmbKodContract_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKodContract.KeyDown
        ' Enter moves focus to the next control in tab order. Setting e.Handled stops the key's
        ' default processing in the combo box. The same pattern repeats in the KeyDown handlers
        ' below.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub btnMonth_DATE_MAKE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE.Click
        Dim sDate As String = TxtDATE_MAKE.Text.Trim
        ' The month picker starts from the box's current trimmed text.
        Dim frm As FrmMonth = New FrmMonth(sDate, False)
        frm.ShowDialog()
        ' An empty date from the picker leaves the box unchanged, for example when the dialog is
        ' closed without a choice.
        TxtDATE_MAKE.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, TxtDATE_MAKE.Text)
    End Sub

    Private Sub chkboxToFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxToFile.CheckedChanged
        ' The DOC and PDF choices are enabled only while output to file is checked.
        rbtnDOC.Enabled = chkboxToFile.Checked
        rbtnPDF.Enabled = chkboxToFile.Checked
    End Sub

    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        If GridDoc.CurrentRow IsNot Nothing Then
            ' Shows the 1-based current row over the total, for example "3 / 10". With
            ' GridDocCount at 0 it shows "0 / 0" and a blank name. IIf evaluates both branches, so
            ' the NAMER cell is read even then, which the CurrentRow check keeps from running on a
            ' missing row.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            LbNAMER.Text = IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
        End If
    End Sub

    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDATE_MAKE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtDOLGNOST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDOLGNOST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other KeyDown handlers, Enter here jumps straight to TxtFIO instead of the next
    ''' control in tab order.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_CALC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            TxtFIO.Focus()
        End If
    End Sub

    Private Sub txtD_CALC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_CALC.LostFocus
        ' Text is filtered on every change and formatted as a date only when focus leaves the box;
        ' TxtDATE_MAKE uses the same pair.
        FormatInputDate(txtD_CALC, True)
    End Sub

    Private Sub txtD_CALC_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_CALC.TextChanged
        FiltrInputDate(txtD_CALC)
    End Sub

    Private Sub TxtDATE_MAKE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.LostFocus
        FormatInputDate(TxtDATE_MAKE, True)
    End Sub

    Private Sub TxtDATE_MAKE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.TextChanged
        FiltrInputDate(TxtDATE_MAKE)
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' Searches the residents combo box on the RESIDENT column of DS_Residents.
        FindInCmb(cmbResidents, True, True, "RESIDENT", DS_Residents)
    End Sub

End Class

' Builds an output file name for each notification row from an ordered list of name parts kept in
' the settings file, and wires the form's input, dialog and preview handlers. ReadTunerFileName
' fills the shared structFileNameUVED_ALL_RUB, falling back to a built-in layout when no parts are
' stored. MakeFileNameUVED then walks that structure for one GridDoc row, so the reader must run
' before any name is built. Most remaining handlers move focus on Enter, pass typed dates through
' shared filtering and formatting helpers, or open modal dialogs whose results are written back
' into the form.
Imports ELSANOR.REPORT
Imports ELSANOR.GLOBAL

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.[Shared]

Imports System.Data.SqlClient
Partial Public Class FrmUVED_ALL_RUB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False only when reading or parsing a setting throws. Every field of the shared
    ''' structure is reset first, so values from an earlier read never leak into this one.
    ''' </summary>
    Private Function ReadTunerFileName() As Boolean
        ReadTunerFileName = True

        Dim intNUMBER_ITEM_NAME As Integer = 0
        Dim strITEM_NAME_CHEKED As String = ""

        ' Sizing both arrays to a single slot makes UBound 0 the "no parts read" marker tested
        ' after the Try block.
        ReDim structFileNameUVED_ALL_RUB.ITEM_NAME(0)
        ReDim structFileNameUVED_ALL_RUB.ITEM_CHEKED(0)
        structFileNameUVED_ALL_RUB.FreeText1 = ""
        structFileNameUVED_ALL_RUB.FreeText2 = ""
        structFileNameUVED_ALL_RUB.FreeText3 = ""
        structFileNameUVED_ALL_RUB.FreeText4 = ""
        structFileNameUVED_ALL_RUB.FreeText5 = ""
        structFileNameUVED_ALL_RUB.FreeText6 = ""
        structFileNameUVED_ALL_RUB.FreeText7 = ""
        structFileNameUVED_ALL_RUB.FORMAT_CURRENT_DATE = 0
        structFileNameUVED_ALL_RUB.BASE_NUMBER = ""
        structFileNameUVED_ALL_RUB.INN = ""
        structFileNameUVED_ALL_RUB.NAMER = ""
        structFileNameUVED_ALL_RUB.E_MAIL = ""

        Try
            ' Reads numbered name/flag pairs (0, 1, 2 …) and stops at the first blank name or
            ' blank flag, so at most 101 pairs are taken. Each ReDim Preserve grows the array to
            ' index + 1, which always leaves one spare trailing slot. Example: two pairs read
            ' gives arrays 0..2 with data in 0 and 1, so UBound is 2, equal to the item count.
            For intNUMBER_ITEM_NAME = 0 To 100
                strITEM_NAME_CHEKED = GetPrivateIni(gAppName, "UVED_ALL_RUB_ITEM_NAME" & intNUMBER_ITEM_NAME.ToString.Trim, gBCCASSETFileName)
                If strITEM_NAME_CHEKED.Trim.Length <= 0 Then
                    Exit For
                End If
                ReDim Preserve structFileNameUVED_ALL_RUB.ITEM_NAME(intNUMBER_ITEM_NAME + 1)
                structFileNameUVED_ALL_RUB.ITEM_NAME(intNUMBER_ITEM_NAME) = strITEM_NAME_CHEKED.Trim

                strITEM_NAME_CHEKED = GetPrivateIni(gAppName, "UVED_ALL_RUB_ITEM_CHEKED" & intNUMBER_ITEM_NAME.ToString.Trim, gBCCASSETFileName)
                If strITEM_NAME_CHEKED.Trim.Length <= 0 Then
                    Exit For
                End If
                ReDim Preserve structFileNameUVED_ALL_RUB.ITEM_CHEKED(intNUMBER_ITEM_NAME + 1)
                ' Only a trimmed value of exactly "1" marks a part as enabled; "0", "true" or any
                ' other text counts as disabled.
                structFileNameUVED_ALL_RUB.ITEM_CHEKED(intNUMBER_ITEM_NAME) = IIf(strITEM_NAME_CHEKED.Trim = "1", True, False)
            Next

            structFileNameUVED_ALL_RUB.FreeText1 = GetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT1", gBCCASSETFileName)
            structFileNameUVED_ALL_RUB.FreeText2 = GetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT2", gBCCASSETFileName)
            structFileNameUVED_ALL_RUB.FreeText3 = GetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT3", gBCCASSETFileName)
            structFileNameUVED_ALL_RUB.FreeText4 = GetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT4", gBCCASSETFileName)
            structFileNameUVED_ALL_RUB.FreeText5 = GetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT5", gBCCASSETFileName)
            structFileNameUVED_ALL_RUB.FreeText6 = GetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT6", gBCCASSETFileName)
            structFileNameUVED_ALL_RUB.FreeText7 = GetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT7", gBCCASSETFileName)

            ' An empty value keeps format 0. Non-numeric text makes Convert.ToInt32 throw, which
            ' lands in the Catch and returns False. A number outside 0–7 is accepted here, but
            ' MakeFileNameUVED then adds no date for it.
            strITEM_NAME_CHEKED = GetPrivateIni(gAppName, "UVED_ALL_RUB_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If strITEM_NAME_CHEKED.Trim.Length > 0 Then
                structFileNameUVED_ALL_RUB.FORMAT_CURRENT_DATE = Convert.ToInt32(strITEM_NAME_CHEKED.Trim)
            End If

            structFileNameUVED_ALL_RUB.BASE_NUMBER = GetPrivateIni(gAppName, "UVED_ALL_RUB_BASE_NUMBER", gBCCASSETFileName)
            structFileNameUVED_ALL_RUB.INN = GetPrivateIni(gAppName, "UVED_ALL_RUB_INN", gBCCASSETFileName)
            ' NAMER is replaced only by non-blank trimmed text. BASE_NUMBER, INN and E_MAIL are
            ' stored as read and are trimmed later, when the name is built.
            strITEM_NAME_CHEKED = GetPrivateIni(gAppName, "UVED_ALL_RUB_NAMER_TEXT", gBCCASSETFileName)
            If strITEM_NAME_CHEKED.Trim.Length > 0 Then
                structFileNameUVED_ALL_RUB.NAMER = strITEM_NAME_CHEKED.Trim
            End If
            structFileNameUVED_ALL_RUB.E_MAIL = GetPrivateIni(gAppName, "UVED_ALL_RUB_E_MAIL", gBCCASSETFileName)
        Catch ex As Exception
            ' The structure may be partly filled at this point, and the default layout below is
            ' not applied.
            ReadTunerFileName = False
            MsgError("Ошибка при чтении настроек имени файла." & Chr(13) & Chr(10) & ex.ToString, "Сообщение об ошибке")
            Exit Function
        End Try

        ' UBound 0 means the very first stored name was blank. The built-in layout then fills
        ' slots 0..11 and keeps slot 12 as the spare, matching the loop's convention. It also
        ' overwrites FreeText1–3 even if the file held values for them. With the enabled defaults,
        ' a name comes out as "УВЕДОМЛЕНИЕ_ПВРФ_" + date + "_" + INN + "_".
        If UBound(structFileNameUVED_ALL_RUB.ITEM_NAME) = 0 Then
            ReDim structFileNameUVED_ALL_RUB.ITEM_NAME(12)
            ReDim structFileNameUVED_ALL_RUB.ITEM_CHEKED(12)

            structFileNameUVED_ALL_RUB.ITEM_NAME(0) = "Произвольный текст 1"
            structFileNameUVED_ALL_RUB.ITEM_CHEKED(0) = True
            structFileNameUVED_ALL_RUB.FreeText1 = "УВЕДОМЛЕНИЕ_ПВРФ_"

            structFileNameUVED_ALL_RUB.ITEM_NAME(1) = "Текущая дата"
            structFileNameUVED_ALL_RUB.ITEM_CHEKED(1) = True
            structFileNameUVED_ALL_RUB.FORMAT_CURRENT_DATE = 0

            structFileNameUVED_ALL_RUB.ITEM_NAME(2) = "Произвольный текст 2"
            structFileNameUVED_ALL_RUB.ITEM_CHEKED(2) = True
            structFileNameUVED_ALL_RUB.FreeText2 = "_"

            structFileNameUVED_ALL_RUB.ITEM_NAME(3) = "ИНН Клиента Банка"
            structFileNameUVED_ALL_RUB.ITEM_CHEKED(3) = True

            structFileNameUVED_ALL_RUB.ITEM_NAME(4) = "Произвольный текст 3"
            structFileNameUVED_ALL_RUB.ITEM_CHEKED(4) = True
            structFileNameUVED_ALL_RUB.FreeText3 = "_"

            structFileNameUVED_ALL_RUB.ITEM_NAME(5) = "Базовый идентификатор Клиента Банка"
            structFileNameUVED_ALL_RUB.ITEM_CHEKED(5) = False

            structFileNameUVED_ALL_RUB.ITEM_NAME(6) = "Краткое наименование Клиента Банка"
            structFileNameUVED_ALL_RUB.ITEM_CHEKED(6) = False

            structFileNameUVED_ALL_RUB.ITEM_NAME(7) = "Произвольный текст 6"
            structFileNameUVED_ALL_RUB.ITEM_CHEKED(7) = False
            structFileNameUVED_ALL_RUB.ITEM_NAME(8) = "Произвольный текст 7"
            structFileNameUVED_ALL_RUB.ITEM_CHEKED(8) = False
            ' "Произвольный текст 8" and "9" have no matching branch in MakeFileNameUVED, so
            ' enabling them adds nothing to the name.
            structFileNameUVED_ALL_RUB.ITEM_NAME(9) = "Произвольный текст 8"
            structFileNameUVED_ALL_RUB.ITEM_CHEKED(9) = False
            structFileNameUVED_ALL_RUB.ITEM_NAME(10) = "Произвольный текст 9"
            structFileNameUVED_ALL_RUB.ITEM_CHEKED(10) = False

            structFileNameUVED_ALL_RUB.ITEM_NAME(11) = "E-mail Клиента Банка"
            structFileNameUVED_ALL_RUB.ITEM_CHEKED(11) = False

        End If


    End Function

    ''' <summary>
    ''' Concatenates every enabled part in list order. For client fields the grid cell wins and the
    ''' configured value is only a fallback. The result is then passed with the bank and resident
    ''' IDs to AddAccountNumber, and ".DOC" is appended. intRowIndex must be a valid GridDoc row.
    ''' </summary>
    Private Function MakeFileNameUVED(ByVal intRowIndex As Integer) As String
        MakeFileNameUVED = ""

        Dim intCHEKED As Integer = 0
        Dim strFileNameUVED As String = ""

        ' Stopping at UBound - 1 skips the spare trailing slot. ITEM_CHEKED is read with the same
        ' index, so it must be at least as long as ITEM_NAME.
        For intCHEKED = 0 To UBound(structFileNameUVED_ALL_RUB.ITEM_NAME) - 1
            If structFileNameUVED_ALL_RUB.ITEM_CHEKED(intCHEKED) = True Then
                ' Parts are matched by their exact display text, so renaming a label in the
                ' settings or defaults silently drops that part from the name.
                Select Case structFileNameUVED_ALL_RUB.ITEM_NAME(intCHEKED)

                    Case "Базовый идентификатор Клиента Банка"
                        ' The TELEX cell is used first, then the configured BASE_NUMBER. If both
                        ' are blank, nothing is added for this part.
                        If GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_RUB.BASE_NUMBER.Trim.Length > 0 Then
                                strFileNameUVED &= structFileNameUVED_ALL_RUB.BASE_NUMBER.Trim
                            End If
                        Else
                            strFileNameUVED &= GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
                        End If

                    Case "ИНН Клиента Банка"
                        If GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_RUB.INN.Trim.Length > 0 Then
                                strFileNameUVED &= structFileNameUVED_ALL_RUB.INN.Trim
                            End If
                        Else
                            strFileNameUVED &= GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
                        End If

                    Case "Текущая дата"
                        ' Codes 0–3 add only the date, and codes 4–7 add date and time. Now() is
                        ' read each time a name is built, so rows named in sequence can differ in
                        ' their time part.
                        Select Case structFileNameUVED_ALL_RUB.FORMAT_CURRENT_DATE
                            Case 0
                                strFileNameUVED &= FormatDateForYYYY_MM_DD(Now())
                            Case 1
                                strFileNameUVED &= FormatDateForDD_MM_YYYY(Now())
                            Case 2
                                strFileNameUVED &= FormatDateForYYYYMMDD(Now())
                            Case 3
                                strFileNameUVED &= FormatDateForDDMMYYYY(Now())
                            Case 4
                                strFileNameUVED &= FormatDateForYYYY_MM_DD_HH_MM_SS(Now())
                            Case 5
                                strFileNameUVED &= FormatDateForDD_MM_YYYY_HH_MM_SS(Now())
                            Case 6
                                strFileNameUVED &= FormatDateForYYYYMMDDHHMMSS(Now())
                            Case 7
                                strFileNameUVED &= FormatDateForDDMMYYYYHHMMSS(Now())
                        End Select

                    Case "Краткое наименование Клиента Банка"
                        ' Three-step fallback: the NAMER_S cell, then the configured NAMER, then
                        ' the full NAMER cell. Whichever value is chosen goes through
                        ' GetWriteFileName. Example: a blank NAMER_S and a blank configured NAMER
                        ' mean the grid's NAMER is used.
                        If GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_RUB.NAMER.Trim.Length > 0 Then
                                strFileNameUVED &= GetWriteFileName(structFileNameUVED_ALL_RUB.NAMER.Trim)
                            Else
                                strFileNameUVED &= GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim)
                            End If
                        Else
                            strFileNameUVED &= GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim)
                        End If

                    Case "E-mail Клиента Банка"
                        ' A grid e-mail goes through GetWriteFileName, but the configured fallback
                        ' is appended as it is.
                        If GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_ALL_RUB.E_MAIL.Trim.Length > 0 Then
                                strFileNameUVED &= structFileNameUVED_ALL_RUB.E_MAIL.Trim
                            End If
                        Else
                            strFileNameUVED &= GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim)

                        End If

                    ' Free texts are appended untrimmed, so separator values such as "_" survive.
                    Case "Произвольный текст 1"
                        strFileNameUVED &= structFileNameUVED_ALL_RUB.FreeText1
                    Case "Произвольный текст 2"
                        strFileNameUVED &= structFileNameUVED_ALL_RUB.FreeText2
                    Case "Произвольный текст 3"
                        strFileNameUVED &= structFileNameUVED_ALL_RUB.FreeText3
                    Case "Произвольный текст 4"
                        strFileNameUVED &= structFileNameUVED_ALL_RUB.FreeText4
                    Case "Произвольный текст 5"
                        strFileNameUVED &= structFileNameUVED_ALL_RUB.FreeText5
                    Case "Произвольный текст 6"
                        strFileNameUVED &= structFileNameUVED_ALL_RUB.FreeText6
                    Case "Произвольный текст 7"
                        strFileNameUVED &= structFileNameUVED_ALL_RUB.FreeText7
                End Select
            End If
        Next


        ' CInt on the RESIDENT_ID cell's raw Value throws if the cell holds DBNull or non-numeric
        ' text. ".DOC" is appended regardless of the DOC/PDF radio buttons.
        MakeFileNameUVED = AddAccountNumber(BCCAS.Current.Bank.ID, CInt(GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").Value), strFileNameUVED) & ".DOC"

    End Function


    Private Sub btnTunerHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerHelp.Click

        ' Opens the help page for the template settings by file name.
        ViewHelp("TEMPLATE_UVED_ALL_RUB_181I.htm")
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is bound to TxtDATE_MAKE. Enter is consumed and focus moves
    ''' forward in tab order, including nested controls and wrapping past the last one.
    ''' </summary>
    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDATE_MAKE.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Setting Handled stops the default Enter processing, so only the focus move happens.
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtFIO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFIO.KeyDown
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
    ''' Bound to txtD_REFER_BEG, the start of the period, despite the handler's name.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_REFER_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Bound to txtD_REFER_END, the end of the period.
    ''' </summary>
    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_REFER_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub


    ''' <summary>
    ''' Leaving a date box passes its text to FormatInputDate, while each edit goes through
    ''' FiltrInputDate. This applies to all three date boxes.
    ''' </summary>
    Private Sub txtD_REFER_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_BEG.LostFocus
        FormatInputDate(txtD_REFER_BEG, True)
    End Sub

    Private Sub txtD_REFER_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_BEG.TextChanged
        FiltrInputDate(txtD_REFER_BEG)
    End Sub

    Private Sub txtD_REFER_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_END.LostFocus
        FormatInputDate(txtD_REFER_END, True)
    End Sub

    Private Sub txtD_REFER_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_END.TextChanged
        FiltrInputDate(txtD_REFER_END)
    End Sub

    Private Sub TxtDATE_MAKE_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TxtDATE_MAKE.LostFocus
        FormatInputDate(TxtDATE_MAKE, True)
    End Sub

    Private Sub TxtDATE_MAKE_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtDATE_MAKE.TextChanged
        FiltrInputDate(TxtDATE_MAKE)
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' Searches cmbResidents against the RESIDENT column of DS_Residents.
        FindInCmb(cmbResidents, True, True, "RESIDENT", DS_Residents)
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Preview()
    End Sub

    Private Sub btnTunerTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerTemplate.Click
        TunerTemplate()
    End Sub

    Private Sub CmbStatusUved_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbStatusUved.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub


    Private Sub chkbBezPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkbBezPS.KeyDown
        'Ввод по "Enter" переходим на следующий элемент
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub
    Private Sub chkbBezKODOP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkbBezKODOP.KeyDown
        'Ввод по "Enter" переходим на следующий элемент
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub


    ''' <summary>
    ''' Opens the resident-details settings dialog modally and passes it the form's resident and
    ''' type flags as Int16. The dialog is disposed once it closes.
    ''' </summary>
    Private Sub btnTunerRekvResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerRekvResident.Click
        'Открыть форму на месте
        Dim FrmUVED_TunerRekvResident As FrmUVED_TunerRekvResident
        FrmUVED_TunerRekvResident = New FrmUVED_TunerRekvResident

        'Ссылка на родительскую форму
        FrmUVED_TunerRekvResident.Parent_Form = Me.Name
        FrmUVED_TunerRekvResident.PR_NOTREZ = Convert.ToInt16(PR_NOTREZ)
        FrmUVED_TunerRekvResident.PR_REZ = Convert.ToInt16(PR_REZ)
        FrmUVED_TunerRekvResident.TYPE_B = Convert.ToInt16(TYPE_B)
        FrmUVED_TunerRekvResident.TYPE_F = Convert.ToInt16(TYPE_F)
        FrmUVED_TunerRekvResident.TYPE_I = Convert.ToInt16(TYPE_I)
        FrmUVED_TunerRekvResident.TYPE_P = Convert.ToInt16(TYPE_P)
        FrmUVED_TunerRekvResident.TYPE_U = Convert.ToInt16(TYPE_U)
        FrmUVED_TunerRekvResident.NameReport = NameReport.Trim

        FrmUVED_TunerRekvResident.ShowDialog()
        FrmUVED_TunerRekvResident.Dispose()
        'Перечитываем настройки
        ReadFromIniRekvResident()
    End Sub

    Private Sub btnMonth_DATE_MAKE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonth_DATE_MAKE.Click
        'Показать перечень месяцев
        Dim FrmMonth As FrmMonth
        ' The month picker is seeded with the current text. The box is overwritten only when the
        ' picker returns a non-empty date, so closing it without a choice keeps the old text.
        ' Assigning Text also fires TextChanged, so the chosen value goes through FiltrInputDate.
        FrmMonth = New FrmMonth(TxtDATE_MAKE.Text.Trim, False)
        FrmMonth.ShowDialog()
        TxtDATE_MAKE.Text = IIf(FrmMonth.sDate.Trim.Length > 0, FrmMonth.sDate.Trim, TxtDATE_MAKE.Text)

    End Sub

    Private Sub btnMonth_D_REFER_C_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonth_D_REFER_C.Click
        'Показать перечень месяцев
        Dim FrmMonth As FrmMonth
        ' Same pattern for the period start box.
        FrmMonth = New FrmMonth(txtD_REFER_BEG.Text.Trim, False)
        FrmMonth.ShowDialog()
        txtD_REFER_BEG.Text = IIf(FrmMonth.sDate.Trim.Length > 0, FrmMonth.sDate.Trim, txtD_REFER_BEG.Text)

    End Sub
    Private Sub btnMonth_D_REFER_PO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonth_D_REFER_PO.Click
        'Показать перечень месяцев
        Dim FrmMonth As FrmMonth
        ' Same pattern for the period end box.
        FrmMonth = New FrmMonth(txtD_REFER_END.Text.Trim, False)
        FrmMonth.ShowDialog()
        txtD_REFER_END.Text = IIf(FrmMonth.sDate.Trim.Length > 0, FrmMonth.sDate.Trim, txtD_REFER_END.Text)

    End Sub

    ''' <summary>
    ''' Unlike the other Enter handlers, this one jumps straight to TxtFIO instead of following tab
    ''' order.
    ''' </summary>
    Private Sub chkMore6M_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles chkMore6M.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            TxtFIO.Focus()
        End If
    End Sub

    Private Sub chkboxToFile_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkboxToFile.CheckedChanged
        ' The DOC/PDF choice is available only while saving to a file is checked.
        rbtnDOC.Enabled = chkboxToFile.Checked
        rbtnPDF.Enabled = chkboxToFile.Checked
    End Sub

    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridDoc.CurrentCellChanged
        ' Shows "current / total", for example "3 / 10" on the third of ten rows, and the current
        ' client name. IIf evaluates both branches, so the NAMER cell is read even when the count
        ' is zero; the CurrentRow check keeps that read valid.
        If GridDoc.CurrentRow Is Nothing = False Then
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            LbNAMER.Text = IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
        End If
    End Sub

End Class

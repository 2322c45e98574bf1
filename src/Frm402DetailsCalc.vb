' Collects a reporting month and year, a bank, a currency and optional service and operation
' codes, then builds the detail report for form 0409402 with a Crystal Reports document. Load
' fills every combo from reference lookups and keeps the bank DataView and the two code DataSets
' in fields. Later handlers index those fields by combo position to fetch bank attributes and
' tooltip names. Validation handlers match typed codes against the lists and warn when a code is
' unknown. Month and year changes toggle gbR2, and the Run button checks access, requires a bank,
' assembles the parameters and hands them to the report viewer.
Imports CrystalDecisions.CrystalReports.Engine

Public Class Frm402DetailsCalc

    ''' <summary>
    ''' Rows of the first table line up with cmbVID_USLUG items by position, so tooltip lookups use
    ''' the combo index as the row index.
    ''' </summary>
    Dim DS_VID_USLUG As New DataSet
    Dim DS_F402_KODOP As New DataSet
    ''' <summary>
    ''' Bank rows in the same order as cmbBank items, so cmbBank.SelectedIndex indexes straight into
    ''' this view for BANK_ID, NAMEB and REGNB.
    ''' </summary>
    Dim DV_BANKS As New DataView
    ''' <summary>
    ''' Filled by F402_DetailsCalc as a two-digit string, for example "03" for the third item.
    ''' </summary>
    Dim sMonth As String 'Номер выбранного месяца
    Dim sYear As String  'Номер выбранного года
    Private Sub Frm402DetailsCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stays -1 unless a bank matching gBANK_ID is found, so no bank is preselected otherwise.
        Dim OldSelectedIndex As Integer = -1
        Dim DS_Tmp1 As New DataSet
        'load list of month to combo
        cmbMonth.Items.Clear()
        cmbMonth.Items.Add("Январь")
        cmbMonth.Items.Add("Февраль")
        cmbMonth.Items.Add("Март")
        cmbMonth.Items.Add("Апрель")
        cmbMonth.Items.Add("Май")
        cmbMonth.Items.Add("Июнь")
        cmbMonth.Items.Add("Июль")
        cmbMonth.Items.Add("Август")
        cmbMonth.Items.Add("Сентябрь")
        cmbMonth.Items.Add("Октябрь")
        cmbMonth.Items.Add("Ноябрь")
        cmbMonth.Items.Add("Декабрь")

        'select prev month
        If Now.Month = 1 Then
            cmbMonth.SelectedIndex = 11
        Else
            cmbMonth.SelectedIndex = Now.Month - 2
        End If

        'load list of years (from 2006 to current year) to combo
        cmbYear.Items.Clear()
        For I As Integer = 2006 To Now.Year
            cmbYear.Items.Add(CStr(I))
        Next
        'select year of the selected month
        If Now.Month = 1 Then
            cmbYear.SelectedIndex = cmbYear.FindStringExact(CStr(Now.Year - 1).Trim)
        Else
            cmbYear.SelectedIndex = cmbYear.Items.Count - 1
        End If



        'Чтение справочника банков
        cmbBank.Items.Clear()
        ' A zero return is treated as success; on any other result the combo is emptied so no
        ' partial bank list remains.
        If ReadBanksWithDV(cmbBank, DV_BANKS) = 0 Then
            'Выделение Банка, если form вызвана из окон процессингового Банка
            OldSelectedIndex = -1
            ' The first view row whose BANK_ID equals gBANK_ID gives the combo index, which only
            ' works because view rows and combo items share positions.
            For I As Integer = 0 To DV_BANKS.Count - 1
                If DV_BANKS(I).Item("BANK_ID") = gBANK_ID Then
                    OldSelectedIndex = I

                    Exit For
                End If
            Next

            If OldSelectedIndex <> -1 Then
                cmbBank.SelectedIndex = OldSelectedIndex
            End If
        Else
            cmbBank.Items.Clear()
        End If

        ' Searching is only offered when there is more than one bank to choose between.
        If cmbBank.Items.Count > 1 Then
            btnFindBank.Enabled = True
        Else
            btnFindBank.Enabled = False
        End If

        'Чтение справочник кодов валют 
        cmbVAL.Items.Clear()
        ' The service and operation lists and the bold labels are loaded only when the currency
        ' list loads with a zero return.
        If VALWRead(cmbVAL) = 0 Then
            cmbVAL.SelectedIndex = -1
            cmbMonth.Focus()

            'Заполнение полей "Вид услуги" и "Код операции"
            cmbVID_USLUG.Items.Clear()
            If Read_VID_USLUG_DS(cmbVID_USLUG, DS_VID_USLUG, "") = 0 Then
                cmbVID_USLUG.SelectedIndex = -1
            End If
            cmbF402_KODOP.Items.Clear()
            If Read_F402_KODOP_DS(cmbF402_KODOP, DS_F402_KODOP) = 0 Then
                cmbF402_KODOP.SelectedIndex = -1
            End If

            SetLabelsBold(Me)
        End If

    End Sub



    Private Sub btnFindBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindBank.Click
        ' Opens the shared combo search on the bank list; the selected index it sets is what
        ' F402_DetailsCalc later uses to index DV_BANKS.
        FindInCmb(cmbBank, False, False, "", Nothing)
        Exit Sub
    End Sub


    Private Sub cmbVAL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVAL.LostFocus
        ' Clears the shown currency name when the code box is left empty, because
        ' SelectedIndexChanged does not fire for typed-away text.
        If cmbVAL.Text.Trim.Length = 0 Then
            tbNameVal.Text = ""
        End If
    End Sub

    Private Sub cmbVALW_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVAL.SelectedIndexChanged
        Dim sNameVal As String = ""


        ' Looks up the name for the trimmed code; a non-zero return leaves the name box blank.
        If VALW_GetName(cmbVAL.Text.Trim(), sNameVal) = 0 Then
            tbNameVal.Text = sNameVal
        Else
            tbNameVal.Text = ""
        End If
    End Sub
    Private Sub cmbVALW_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVAL.Validated
        Dim sNameVal As String = ""

        ' An empty code is allowed and skips the lookup, so the currency filter stays optional.
        If cmbVAL.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        If VALW_GetName(cmbVAL.Text.Trim, sNameVal) = 0 Then
            tbNameVal.Text = sNameVal
        Else
            tbNameVal.Text = ""
            ' Focus goes back to the code box so the user must correct an unknown currency code
            ' before moving on.
            MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation, "Сообщение")
            cmbVAL.Focus()
        End If
    End Sub

    Private Sub cmbMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter moves to the next control in tab order, wrapping around, instead of being
            ' passed to the combo.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbBank.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbVAL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVAL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub


    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Resets only the filter combos; month and year keep their current selection.
        cmbBank.SelectedIndex = -1
        cmbVAL.SelectedIndex = -1
        cmbVID_USLUG.SelectedIndex = -1
        cmbF402_KODOP.SelectedIndex = -1

    End Sub

    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        F402_DetailsCalc()
    End Sub

    Private Sub F402_DetailsCalc()
        Dim RptDoc As New F402_DETAILS
        Dim D1 As Date
        Dim D2 As Date

        ' OrElse short-circuits: a user whose NSet is "000" skips the warning, and any other user
        ' must press OK to continue.
        If BCCAS.Current.User.NSet = "000" OrElse MsgBox("Внимание !!!" + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                                                   "Вы не имеете доступа ко всей информации." + Chr(13) + Chr(10) +
                                                   "Ваш сетевой номер - """ + BCCAS.Current.User.NSet + """" + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                                                   "Подробности расчёта отчёта, содержащие всю информацию, формируются" +
                                                   " Пользователем с сетевым номером - ""000""." + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                                                   "Продолжить формирование подробностей расчёта отчёта ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel,
                                                   Text) = MsgBoxResult.Ok Then

            Dim sBANK_ID As String, sNAMEB As String,
                sREGNB As String


            ' A bank is required; on this early exit and on Cancel the report document is
            ' disposed, since nothing else receives it.
            If cmbBank.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не выбран Банк / Филиал Банка для формирования" + Chr(13) + Chr(10) +
                       "подробностей расчета отчета по форме №0409402.", MsgBoxStyle.Exclamation, Text)
                cmbBank.Focus()

                RptDoc.Dispose()
                Exit Sub
            End If

            ' DBNull name or registration fields become empty strings so the report parameters are
            ' never null.
            sBANK_ID = DV_BANKS(cmbBank.SelectedIndex).Item("BANK_ID").ToString()

            If IsDBNull(DV_BANKS(cmbBank.SelectedIndex).Item("NAMEB")) = True Then
                sNAMEB = ""
            Else
                sNAMEB = DV_BANKS(cmbBank.SelectedIndex).Item("NAMEB").ToString().Trim()
            End If

            If IsDBNull(DV_BANKS(cmbBank.SelectedIndex).Item("REGNB")) = True Then
                sREGNB = ""
            Else
                sREGNB = DV_BANKS(cmbBank.SelectedIndex).Item("REGNB").ToString().Trim()
            End If

            ' Month index plus one, padded to two digits: index 2 becomes "03" and index 10
            ' becomes "11". Here + binds tighter than &, so the padding is "0" & (index+1).
            sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & cmbMonth.SelectedIndex + 1, CStr(cmbMonth.SelectedIndex + 1))
            sYear = cmbYear.Text.Trim

            ' D1 and D2 are passed here with the year and padded month, and are then formatted as
            ' dd.MM.yyyy for the report.
            Calc_dBEG_dEND_Dates(cmbYear.Text.Trim, sMonth, D1, D2)

            Dim sUSLUG As String

            ' Empty service, operation and currency fields are passed as empty strings, which the
            ' report call receives as "no filter".
            If cmbVID_USLUG.Text.Trim.Length > 0 Then
                sUSLUG = cmbVID_USLUG.Text.Trim
            Else
                sUSLUG = ""
            End If

            Dim sOperation As String

            If cmbF402_KODOP.Text.Trim.Length > 0 Then
                sOperation = cmbF402_KODOP.Text.Trim
            Else
                sOperation = ""
            End If

            Dim sNAME_VAL As String

            If cmbVAL.Text.Trim.Length > 0 Then
                sNAME_VAL = cmbVAL.Text.Trim
            Else
                sNAME_VAL = ""
            End If

            Dim Ob As New FrmReportViewer

            Ob.Text = "Подробности расчёта отчёта по форме 0409402"
            Ob.Show()



            ' The last argument is the first day of the chosen month, for example "01.03."
            ' followed by the year when sMonth is "03".
            FrmReportViewer.Print_F402_DETAILS(RptDoc, sBANK_ID, Format(D1, "dd.MM.yyyy"),
                               Format(D2, "dd.MM.yyyy"), sUSLUG, sNAME_VAL,
                               sMonth, sYear, sNAMEB, sREGNB, sOperation,
                               "01." & sMonth & "." & sYear)

            Exit Sub
        Else
            RptDoc.Dispose()
        End If


    End Sub

    Private Sub cmbVID_USLUG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVID_USLUG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            ' Enter jumps to the operation code when that combo is enabled; otherwise it goes back
            ' to the month.
            If cmbF402_KODOP.Enabled = True Then
                cmbF402_KODOP.Focus()
            Else
                cmbMonth.Focus()
            End If
        End If
    End Sub

    Private Sub cmbVID_USLUG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.LostFocus
        If Len(cmbVID_USLUG.Text.Trim) = 0 Then
            Exit Sub
        End If

        ' Typed text is matched exactly; no match sets SelectedIndex to -1, which clears the
        ' tooltip through SelectedIndexChanged.
        cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim)
    End Sub

    Private Sub cmbVID_USLUG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.TextChanged
        Dim tmpKOD As String
        tmpKOD = cmbVID_USLUG.Text.Trim

        ' The item's position doubles as the row index into DS_VID_USLUG, so the tooltip shows
        ' that row's NAME_USLUG.
        If cmbVID_USLUG.Items.IndexOf(tmpKOD) >= 0 Then
            TTKod402.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(cmbVID_USLUG.Items.IndexOf(tmpKOD))("NAME_USLUG").ToString)
        Else
            TTKod402.SetToolTip(cmbVID_USLUG, "")
        End If
    End Sub


    Private Sub cmbVID_USLUG_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.Validated
        If cmbVID_USLUG.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim)

        ' An unmatched non-empty code raises an error and returns focus, so an unknown service
        ' code cannot be left in place.
        If cmbVID_USLUG.SelectedIndex < 0 Then
            MsgError("Код вида работ, услуг, результатов интеллектуальной деятельности отсутствует в справочнике.", "Сообщение")
            cmbVID_USLUG.Focus()
        End If
    End Sub

    Private Sub cmbVID_USLUG_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.SelectedIndexChanged
        If cmbVID_USLUG.SelectedIndex < 0 Then
            TTKod402.SetToolTip(cmbVID_USLUG, "")
        Else
            TTKod402.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(cmbVID_USLUG.SelectedIndex)("NAME_USLUG").ToString)
        End If
    End Sub

    Private Sub cmbF402_KODOP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbF402_KODOP.SelectedIndexChanged

        If cmbF402_KODOP.SelectedIndex < 0 Then
            TTKod402.SetToolTip(cmbF402_KODOP, "")
        Else
            ' The operation tooltip reads NAMEOP from the row at the same position as the selected
            ' item.
            TTKod402.SetToolTip(cmbF402_KODOP, DS_F402_KODOP.Tables(0).Rows(cmbF402_KODOP.SelectedIndex)("NAMEOP").ToString)
        End If
    End Sub

    Private Sub cmbF402_KODOP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbF402_KODOP.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbMonth.Focus()
        End If
    End Sub

    Private Sub cmbF402_KODOP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbF402_KODOP.LostFocus
        If cmbF402_KODOP.Text.Trim.Length <= 0 Then
            Exit Sub
        End If

        cmbF402_KODOP.SelectedIndex = cmbF402_KODOP.FindStringExact(cmbF402_KODOP.Text.Trim)
    End Sub

    Private Sub cmbF402_KODOP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbF402_KODOP.TextChanged
        Dim tmpKOD As String

        tmpKOD = cmbF402_KODOP.Text.Trim

        ' Same position-based lookup as the service combo, here against DS_F402_KODOP.
        If cmbF402_KODOP.Items.IndexOf(tmpKOD) >= 0 Then
            TTKod402.SetToolTip(cmbF402_KODOP, DS_F402_KODOP.Tables(0).Rows(cmbF402_KODOP.Items.IndexOf(tmpKOD))("NAMEOP").ToString)
        Else
            TTKod402.SetToolTip(cmbF402_KODOP, "")
        End If
    End Sub

    Private Sub cmbF402_KODOP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbF402_KODOP.Validated
        If cmbF402_KODOP.Text.Trim.Length <= 0 Then
            Exit Sub
        End If

        cmbF402_KODOP.SelectedIndex = cmbF402_KODOP.FindStringExact(cmbF402_KODOP.Text.Trim)
        ' An unmatched non-empty operation code raises an error and returns focus to the combo.
        If cmbF402_KODOP.SelectedIndex < 0 Then
            MsgError("Код вида операции отсутствует в справочнике.", "Сообщение")
            cmbF402_KODOP.Focus()
        End If
    End Sub

    Private Sub cmbMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged
        R2_Enable()
    End Sub

    Private Sub R2_Enable()

        If cmbYear.Text.Trim.Length > 0 Then
            ' Indices 2, 5, 8 and 11 are the quarter-end months (March, June, September,
            ' December); gbR2 is enabled for them only when the year is at least the coded
            ' minimum.
            If (cmbMonth.SelectedIndex = 2 Or _
                cmbMonth.SelectedIndex = 5 Or _
                cmbMonth.SelectedIndex = 8 Or _
                cmbMonth.SelectedIndex = 11) And _
                Convert.ToInt16(cmbYear.Text) >= 2012 Then
                gbR2.Enabled = True
            Else
                gbR2.Enabled = False
            End If
        End If

        ' This check runs after the first and can only enable: any month from the threshold period
        ' in the literal onward turns gbR2 on, whatever the quarter test decided.
        If FormatDateForEqual("01." + (cmbMonth.SelectedIndex + 1).ToString.PadLeft(2, "0") + "." + cmbYear.Text) >= FormatDateForEqual("01.01.2013") Then
            gbR2.Enabled = True
        End If

    End Sub


    Private Sub cmbF402_KODOP_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF402_KODOP.EnabledChanged
        ' The typed code is cleared on an enabled change unless EnabledChangedByForm reports that
        ' the form itself caused the change.
        If EnabledChangedByForm() Then Exit Sub
        cmbF402_KODOP.Text = ""
    End Sub

    Private Sub cmbYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbYear.SelectedIndexChanged
        ' Year changes re-run the same gbR2 rule as month changes, since the rule depends on both
        ' values.
        R2_Enable()
    End Sub

    Private Sub cmbVID_USLUG_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.MouseEnter

    End Sub

    Private Sub cmbF402_KODOP_TabStopChanged(sender As Object, e As System.EventArgs) Handles cmbF402_KODOP.TabStopChanged

    End Sub

End Class

''' <summary>
''' Collects the parameters for a report of principal-debt balances and starts it in a viewer window
''' or on the printer. On load the groups combo is filled. Selecting a group reloads its clients,
''' and selecting a client loads its PS records through the PS_SELECT procedure. In every combo,
''' item 0 is "&lt; все &gt;", so combo index i matches row i-1 of the matching DataSet, and the two
''' must be refilled together. On print, Check runs first. The dates, debt-sign code and currency
''' flag are then written to the shared fields, and the IDs, selection formula and open/closed flag
''' are passed to FrmReportViewer.Print_UK_ZADOL.
''' </summary>
Public Class FrmPS_ZADOL
    ''' <summary>
    ''' The shared date fields keep the trimmed text as typed in dd.MM.yyyy form. btnPrint_Click
    ''' sets them just before each report call, because Print_UK_ZADOL does not take the dates as
    ''' arguments.
    ''' </summary>
    Public Shared PS_ZADOL_DBEG As String = ""          ' Начальная дата
    Public Shared PS_ZADOL_DEND As String = ""          ' Конечная дата
    Public Shared PS_ZADOL_DSOST As String = ""         ' Дата по состоянию
    Public Shared PS_ZADOL_SUM_ZADOL As String = "0"    ' значение задолжности по основному долгк (0-все, 1-нулевая, 2-положительная, 3-отрицательная)
    Public Shared PS_ZADOL_FLAG_PEREOF As Integer = 0   ' значение флага перехода на  оформление договоров в валюте

    ''' <summary>
    ''' Table 0 holds one row per real group, in combo order, shifted by one because of the leading
    ''' "&lt; все &gt;" item; row 0 is combo item 1.
    ''' </summary>
    Private DS_Groups As New DataSet
    ''' <summary>
    ''' Refilled by FillResidents on every group change, with the same one-item offset against
    ''' cmbResidents.
    ''' </summary>
    Private DS_Residents As New DataSet
    ''' <summary>
    ''' Refilled by Read_PS_By_Resident. Its rows line up with cmbPS items from index 1, because the
    ''' caller adds "&lt; все &gt;" before the PS numbers are appended.
    ''' </summary>
    Private DS_PS As New DataSet

    ''' <summary>
    ''' Empty means no record filter. The field keeps its value between print clicks.
    ''' </summary>
    Private strSelectionFormula As String = ""          ' Строка выбора для отчёта

    ''' <summary>
    ''' Загрузка формы
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmPS_ZADOL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim intCount As Integer = 0

        ' Читаем группы клиентов, у которых есть открытые или закрытые УК
        cmbGroups.Items.Clear()
        ' The DataSet is cleared at the same time as the combo so that row positions stay in step
        ' with item positions.
        DS_Groups.Clear()
        ' "< все >" must be added before Read_Groups appends the groups, or the index-1 row
        ' lookups elsewhere would pick the wrong group.
        cmbGroups.Items.Add("< все >")

        intCount = VK.Read_Groups(cmbGroups, DS_Groups)

        ' The index moves from -1 after the clear to 0, which raises
        ' cmbGroups_SelectedIndexChanged and loads clients from all groups.
        cmbGroups.SelectedIndex = 0

        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

        ' The state date defaults to gBaseDate, so Check passes on that field without user input.
        txtDSOST.Text = Format(gBaseDate, "dd.MM.yyyy")

        ' выделенный текст для надписей
        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Запуск отчёта после проверки его текущих параметров
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim KOD_GROUP As String = ""
        Dim KOD_RESIDENT As String = ""
        Dim PS_ID As String = ""
        ' Stays "1" (open PS only) if none of the three PS radio buttons is checked.
        Dim Flag_PS_Ostatok As String = "1"     ' Признак открытых или закрытых договоров ПС (1 - открытые, 2 - закрытые, 0 - любые)

        Dim KOD_GROUP_Name As String = ""
        Dim KOD_RESIDENT_Name As String = ""
        Dim PS_ID_Name As String = ""

        ' A failed Check has already shown its message and moved focus, so nothing else happens
        ' here.
        If Me.Check Then

            PS_ZADOL_DBEG = Me.txtDEND_C.Text.Trim
            PS_ZADOL_DEND = Me.txtDEND_PO.Text.Trim
            PS_ZADOL_DSOST = Me.txtDSOST.Text.Trim

            ' The four Ifs are independent. With one radio group, at most one applies. If none is
            ' checked, the formula and code from the previous click remain.
            If Me.RadiobtnAll.Checked Then
                strSelectionFormula = ""
                PS_ZADOL_SUM_ZADOL = "0"
            End If
            If Me.RadiobtnNul.Checked Then
                ' Each option pairs a record-selection formula on SUM_ZADOL with the code held in
                ' PS_ZADOL_SUM_ZADOL. For example, "positive" gives "> 0.00" and code "2".
                strSelectionFormula = "{PS_LIST_ZADOL;1.SUM_ZADOL} = 0.00"
                PS_ZADOL_SUM_ZADOL = "1"
            End If
            If Me.RadiobtnPol.Checked Then
                strSelectionFormula = "{PS_LIST_ZADOL;1.SUM_ZADOL} > 0.00"
                PS_ZADOL_SUM_ZADOL = "2"
            End If
            If Me.RadiobtnOtr.Checked Then
                strSelectionFormula = "{PS_LIST_ZADOL;1.SUM_ZADOL} < 0.00"
                PS_ZADOL_SUM_ZADOL = "3"
            End If

            ' A non-zero length converts to True. An empty client box is already rejected by
            ' Check.
            If Me.cmbResidents.Text.Trim.Length Then
                If Me.cmbResidents.Text <> "< все >" Then
                    ' A chosen client takes precedence, and the group ID is then left empty. For
                    ' example, client item 4 reads row 3 of DS_Residents.
                    KOD_RESIDENT = Me.DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
                Else
                    ' The group ID is sent only when the client is "< все >" and a real group is
                    ' chosen. For example, group item 2 gives row 1's GROUP_ID.
                    If Me.cmbGroups.Text <> "< все >" Then
                        KOD_GROUP = Me.DS_Groups.Tables(0).Rows(Me.cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim
                    End If

                End If
            End If

            ' Index 0 is "< все >", which leaves PS_ID empty so no single PS is selected.
            If Me.cmbPS.SelectedIndex > 0 Then
                PS_ID = Trim(Me.DS_PS.Tables(0).Rows(Me.cmbPS.SelectedIndex - 1)("PS_ID"))
            End If

            ' Maps the open/closed/all choice to "1", "2" or "0". Only one of these Ifs can apply.
            If Me.rbtnOpenPS.Checked Then
                Flag_PS_Ostatok = "1"   ' все состоящие на учёте УК
            End If
            If Me.rbtnClosePS.Checked Then
                Flag_PS_Ostatok = "2"   ' все снятые с учёта УК
            End If
            If Me.rbtnAllPS.Checked Then
                Flag_PS_Ostatok = "0"   ' все
            End If

            ' Апрель 2019    04.04.2019
            If ChkPSChangeValk.Checked Then PS_ZADOL_FLAG_PEREOF = 1 Else PS_ZADOL_FLAG_PEREOF = 0

            ' Window output shows a viewer form and passes mode 0. Printer output passes mode 1
            ' and opens no window.
            If Me.RadioBtnPrintWindow.Checked Then
                Dim frmREP As New FrmReportViewer
                frmREP.Text = "Задолженность по основному долгу по учтённым договорам"
                frmREP.Show()

                ' PS_ZADOL  - сальдо задолженности по УК на заданную дату
                FrmReportViewer.Print_UK_ZADOL(0, KOD_GROUP, KOD_RESIDENT, PS_ID, strSelectionFormula, Flag_PS_Ostatok)
            Else
                ' PS_ZADOL  - сальдо задолженности по УК на заданную дату
                FrmReportViewer.Print_UK_ZADOL(1, KOD_GROUP, KOD_RESIDENT, PS_ID, strSelectionFormula, Flag_PS_Ostatok)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Изменение текущего номера клиента
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged

        Dim intCount As Integer = 0
        ' Only a real client, at index 1 or above, triggers loading PS. Index 0 or below resets
        ' the PS list to "< все >" alone.
        If cmbResidents.SelectedIndex > 0 Then
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0

            ' A RESIDENT_ID of zero or less empties cmbPS completely, even removing "< все >". It
            ' then returns before the find-button update, so that button keeps its previous state.
            If CInt(Me.DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 Then
                ' Read_PS_By_Resident returns 0 after appending rows, 8 when the client has no PS,
                ' and 16 after a reported error.
                intCount = Read_PS_By_Resident(Me.cmbPS, Me.DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"))
            Else
                cmbPS.Items.Clear()
                Return
            End If

            ' Any non-zero result clears the list entirely, so the find button below is disabled.
            If intCount = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                cmbPS.Items.Clear()
            End If
        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If

        ' Доступность кнопки поиска PS
        If cmbPS.Items.Count > 1 Then btnFindPS.Enabled = True Else btnFindPS.Enabled = False

    End Sub

    ''' <summary>
    ''' Читаем счета по выбранному клиенту
    ''' </summary>
    ''' <param name="cmbPSList"></param>
    ''' <param name="RESIDENT_ID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Read_PS_By_Resident(ByRef cmbPSList As ComboBox, ByVal RESIDENT_ID As Integer) As Integer

        ' For RESIDENT_ID of zero or less, the list is cleared and the function returns its
        ' default of 0.
        If RESIDENT_ID > 0 Then
            Try

                ' The bank and client IDs are concatenated into the EXECUTE text. TYPE is fixed at
                ' 2.
                Dim DA As New SqlClient.SqlDataAdapter("EXECUTE PS_SELECT " & _
                                                   " @BANK_ID     = " & gBANK_ID & ", " & _
                                                   " @RESIDENT_ID = " & RESIDENT_ID & ", " & _
                                                   " @TYPE        = 2", gConString)
                ' Old rows are cleared so that DS_PS rows match the new cmbPS items from index 1.
                Me.DS_PS.Clear()
                DA.SelectCommand.CommandTimeout = gCommandTimeout
                DA.Fill(DS_PS)

                If DS_PS.Tables(0).Rows.Count > 0 Then
                    ' ----------------------------
                    For i As Integer = 0 To DS_PS.Tables(0).Rows.Count - 1
                        ' Trimmed N_PS values are appended after the items the caller already
                        ' placed in the list.
                        cmbPSList.Items.Add(Trim(DS_PS.Tables(0).Rows(i)("N_PS")))
                    Next
                    ' ----------------------------
                Else
                    ' 8 tells the caller that the client has no PS rows.
                    Return 8
                End If

                Return 0

            Catch ex As Exception
                ' The full exception text is shown. The caller gets 16 and clears the list.
                Dim strErrMsg As String = "Ошибка чтения информации из таблицы  PS." + vbCrLf + _
                ex.ToString()
                MsgError(strErrMsg, "Сообщение об ошибке")

                Return 16
            Finally
                ' Runs on success, empty result and error alike, closing the connection the
                ' adapter used.
                gConString.Close()
            End Try

        Else
            cmbPSList.Items.Clear()
        End If

    End Function

    ''' <summary>
    ''' Проверка правильности ввода параметров запуска отчёта
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Check() As Boolean

        ' Starts as True, which is the result when no branch below fails. Checks run in order, and
        ' only the first failure is reported.
        Check = True
        ' A client entry is required. "< все >" counts as an entry.
        If Me.cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            Me.cmbResidents.Focus()
            Return False
        ElseIf Len(Me.txtDEND_C.Text.Trim) <> 0 And Len(Me.txtDEND_PO.Text.Trim) <> 0 AndAlso FormatDateForEqual(Me.txtDEND_C.Text) > FormatDateForEqual(Me.txtDEND_PO.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            Me.txtDEND_C.Focus()
            Return False
        ElseIf Len(Trim(Me.txtDSOST.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует дата по состоянию на", MsgBoxStyle.Exclamation, Me.Text)
            Me.txtDSOST.Focus()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Закрытие формы
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtDEND_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDEND_C.TextChanged
        ' Each text change is passed to FiltrInputDate. Full formatting waits until focus leaves
        ' the field.
        FiltrInputDate(Me.txtDEND_C)
    End Sub

    Private Sub txtDEND_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDEND_C.LostFocus
        ' The two range fields are formatted by FormatInputDateDateTime on leaving.
        FormatInputDateDateTime(Me.txtDEND_C)
    End Sub

    Private Sub txtDEND_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDEND_PO.TextChanged
        FiltrInputDate(Me.txtDEND_PO)
    End Sub

    Private Sub txtDEND_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDEND_PO.LostFocus
        FormatInputDateDateTime(Me.txtDEND_PO)
    End Sub

    Private Sub txtDSOST_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSOST.TextChanged
        FiltrInputDate(Me.txtDSOST)
    End Sub

    Private Sub txtDSOST_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSOST.LostFocus
        ' The state date uses FormatInputDate with True, a different helper from the range fields.
        FormatInputDate(Me.txtDSOST, True)
    End Sub

    '
    '   ТАБуляции и кнопки ВВОД
    '
    ''' <summary>
    ''' Универсальная обработка клавиш
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmPS_ZADOL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        ' Enter characters are marked handled, so they are not processed further as typed input.
        If CStr(e.KeyChar) = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves from client to PS, then to the start date, instead of following plain
            ' tab order.
            e.Handled = True : Me.cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : Me.txtDEND_C.Focus()
        End If
    End Sub

    Private Sub txtDEND_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDEND_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter moves forward in tab order, wrapping at the end.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtDEND_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDEND_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtDSOST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDSOST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadiobtnAll_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnAll.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadiobtnNul_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnNul.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadiobtnOtr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnOtr.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadiobtnPol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnPol.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnPrintWindow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintWindow.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on either output option returns to the groups combo, closing the input cycle.
            e.Handled = True : Me.cmbGroups.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrintPrinter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintPrinter.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : Me.cmbGroups.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Поиск маски введённой в cmbResidents
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' Client search is called with flags and the "RESIDENT" key. The PS and group searches
        ' pass False, False and an empty key.
        FindInCmb(Me.cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        FindInCmb(Me.cmbPS, False, False, "", Nothing)
    End Sub


    ''' <summary>
    ''' Открытие диалогового окна ввода месяца
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMonth_DEND_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DEND_C.Click
        ' The range date pickers get True and the state date picker gets False, matching the
        ' different formatting of those fields.
        Dim dlgMonth As New FrmMonth(Me.txtDEND_C.Text.Trim, True)
        dlgMonth.ShowDialog()

        ' An empty sDate from the dialog leaves the field unchanged. Otherwise the trimmed date
        ' replaces it and passes through the TextChanged filter.
        Me.txtDEND_C.Text = IIf(dlgMonth.sDate.Trim.Length > 0, dlgMonth.sDate.Trim, Me.txtDEND_C.Text)
    End Sub

    Private Sub btnMonth_DEND_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DEND_PO.Click
        Dim dlgMonth As New FrmMonth(Me.txtDEND_PO.Text.Trim, True)
        dlgMonth.ShowDialog()

        Me.txtDEND_PO.Text = IIf(dlgMonth.sDate.Trim.Length > 0, dlgMonth.sDate.Trim, Me.txtDEND_PO.Text)
    End Sub

    Private Sub btnMonth_DSOST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DSOST.Click
        Dim dlgMonth As New FrmMonth(Me.txtDSOST.Text.Trim, False)
        dlgMonth.ShowDialog()

        Me.txtDSOST.Text = IIf(dlgMonth.sDate.Trim.Length > 0, dlgMonth.sDate.Trim, Me.txtDSOST.Text)
    End Sub

    ''' <summary>
    ''' Изменение в группах
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged

        ' Every group change reloads the clients, which in turn resets the PS list.
        Call FillResidents()

    End Sub

    ''' <summary>
    ''' Читаем клиентов для выбранной группы клиентов
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillResidents()
        Dim intResult As Integer

        ' -1 is passed when "< все >" is chosen, so clients are read without a group filter.
        Dim intCurrGroups As Integer = -1
        'Читаем клиентов по выбранной группе
        If Me.cmbGroups.SelectedIndex > 0 Then
            ' For example, group item 3 reads GROUP_ID from row 2.
            intCurrGroups = Me.DS_Groups.Tables(0).Rows(Me.cmbGroups.SelectedIndex - 1)("GROUP_ID")
        End If
        Me.cmbResidents.Items.Clear()
        Me.cmbResidents.Items.Add("< все >")
        ' Cleared with the combo so that the residents' row offset stays at one.
        Me.DS_Residents.Clear()
        intResult = VK.Read_Residents(Me.cmbResidents, DS_Residents, True, intCurrGroups)
        ' A non-zero result removes every client item, including "< все >", and disables client
        ' search.
        If intResult <> 0 Then Me.cmbResidents.Items.Clear() : Me.btnFindResident.Enabled = False : Exit Sub

        ' The index moves from -1 to 0, which raises cmbResidents_SelectedIndexChanged and resets
        ' cmbPS to "< все >".
        cmbResidents.SelectedIndex = 0
        Me.btnFindResident.Enabled = True
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter moves forward in tab order, as with the date fields.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        FindInCmb(Me.cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub rbtnOpenPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnOpenPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub rbtnClosePS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnClosePS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub rbtnAllPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnAllPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

End Class

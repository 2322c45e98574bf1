''' <summary>
''' Opens or closes records for editing in bulk by running the stored procedure DOCUMENTS_CLOSE_OPEN
''' with filters from three tabs: documents, requisites and VBK information. Each tab's run button
''' checks that tab's type checkboxes, asks for confirmation, locks the selection controls, calls
''' the matching close/open function and then unlocks the controls. Those functions build an EXECUTE
''' statement from the shared operation selector cmbPr_Close, where index 1 means close and any
''' other index means open, plus the tab's flags, dates and resident, and then read a return code RC
''' from the first result row. Each resident combo box is tied to its dataset: item 0 is the "&lt;
''' все &gt;" placeholder and item n matches row n-1 of the dataset filled at load.
''' </summary>
Public Class FrmDocClose_Open

    Private DS_Residents_Otchet As New DataSet
    ''' <summary>
    ''' Holds the residents loaded for the documents tab; row n-1 backs combo item n because the
    ''' placeholder occupies item 0.
    ''' </summary>
    Private DS_Residents_Doc As New DataSet
    ''' <summary>
    ''' Same role as DS_Residents_Doc, for the requisites tab's resident combo.
    ''' </summary>
    Private DS_Residents_Rekvizit As New DataSet
    Private DS_DOGOVOR As New DataSet
    Private DS_PS As New DataSet

    ''' <summary>
    ''' Caption for the success boxes and for the RC 10 error messages.
    ''' </summary>
    Private Header As String = "Массовое закрытие/открытие документов для редактирования"


#Region "   Form handlers"

    Private Sub FrmDocClose_Open_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Starts in open mode; every run handler treats index 1 as close and any other index as
        ' open.
        cmbPr_Close.SelectedIndex = 0

        '----------------------------------
        ' Заполянем список резидентов.'
        '----------------------------------    
        cmbResidentsDoc.Items.Clear()
        ' The placeholder is added before Read_Residents fills the list, so it sits at index 0 and
        ' each real resident is shifted one place from its dataset row; leaving index 0 selected
        ' sends no @RESIDENT_ID at all.
        cmbResidentsDoc.Items.Add("< все >")
        ' The dataset is emptied before reloading so its row positions line up with the items
        ' Read_Residents adds after the placeholder.
        DS_Residents_Doc.Clear()
        ' A nonzero result counts as failure: the combo is emptied, placeholder included, and
        ' loading stops, so the requisites combo stays unfilled and SetLabelsBold is skipped; the
        ' Clear and Select All buttons guard on Items.Count for this case.
        If Read_Residents(cmbResidentsDoc, DS_Residents_Doc, True, -1) <> 0 Then
            cmbResidentsDoc.Items.Clear()
            Exit Sub
        End If
        cmbResidentsDoc.SelectedIndex = 0

        cmbResidentsRekvizit.Items.Clear()
        cmbResidentsRekvizit.Items.Add("< все >")
        DS_Residents_Rekvizit.Clear()
        ' Same failure handling as the documents combo, applied to the requisites combo.
        If Read_Residents(cmbResidentsRekvizit, DS_Residents_Rekvizit, True, -1) <> 0 Then
            cmbResidentsRekvizit.Items.Clear()
            Exit Sub
        End If
        cmbResidentsRekvizit.SelectedIndex = 0



        SetLabelsBold(Me)
    End Sub

#End Region

#Region "     Реквизиты"
    Private Sub btnFindResidentRekvizit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindResidentRekvizit.Click
        ' Uses the shared FindInCmb helper on the requisites resident combo; the documents-tab
        ' find button does the same for its own combo.
        FindInCmb(cmbResidentsRekvizit, True, True, "RESIDENT", Nothing)
    End Sub
#End Region

#Region "     Закрытие формы"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region "   Вспомогательные процедуры"
    ''' <summary>
    ''' Locks the operation selector and the filter group while a bulk run is in progress so the
    ''' selection cannot change mid-call; each run handler pairs it with SetFormEnabled.
    ''' </summary>
    Private Sub SetFormDisabled()
        ' Отключаем доступность.'
        cmbPr_Close.Enabled = False
        GbUslOtbora.Enabled = False
    End Sub


    Private Sub SetFormEnabled()
        ' Включаем доступность.'
        cmbPr_Close.Enabled = True
        GbUslOtbora.Enabled = True
    End Sub


    ''' <summary>
    ''' Runs the bulk close/open over the documents tab's selection and returns True only when the
    ''' procedure reports RC 0 and no exception occurs; every other path leaves the False set at the
    ''' start.
    ''' </summary>
    Private Function Documents_Close_Open_Doc(ByVal prClose As Boolean) As Boolean

        Dim cmd_text As String
        Dim RC As Integer

        Dim DS_Work As New DataSet   'рабочий набор данных

        RC = 0

        Documents_Close_Open_Doc = False

        '--------------------------------
        ' формируем текст команды.
        '--------------------------------
        cmd_text = "EXECUTE  DOCUMENTS_CLOSE_OPEN @BANK_ID	   = " & gBANK_ID.ToString & _
                    ",  @UID		   = " & BCCAS.Current.User.UID.ToString & _
                    ", @NSET        = @P_NSET"

        ' Блокировка.'
        If prClose Then
            ' @PR_CLOSE is added only when closing; when opening the parameter is simply omitted
            ' from the call.
            cmd_text = cmd_text & ", @PR_CLOSE = '*'"
        End If
        '-------------------------------------------
        ' выбор резидента.
        '-------------------------------------------
        If cmbResidentsDoc.SelectedIndex > 0 Then
            ' Combo item n maps to dataset row n-1; for example, choosing index 3 sends
            ' RESIDENT_ID from row 2.
            cmd_text += ", @RESIDENT_ID = " & DS_Residents_Doc.Tables(0).Rows(cmbResidentsDoc.SelectedIndex - 1).Item("RESIDENT_ID")
        End If


        '----------------------------------------
        ' выбор типов информации.
        '----------------------------------------
        If cbDogovor.Checked = True Then cmd_text += ", @DOGOVOR = 1"
        ' Each checked box adds its flag as 1, and unchecked boxes add nothing rather than 0;
        ' CheckDoc has already made sure at least one flag is present.
        If cbPS.Checked = True Then cmd_text += ", @PS = 1"
        If cbOplata.Checked = True Then cmd_text += ", @OPLATA = 1"
        If cbSpr_Confirm.Checked = True Then cmd_text += ", @SPR_CONFIRM = 1"
        If cbSpr_Val_Opr.Checked = True Then cmd_text += ", @SPR_VAL_OPR = 1"
        If cbViolations.Checked = True Then cmd_text += ", @VIOLATIONS = 1"

        ' Each date bound is optional and independent: an empty box omits its parameter, so one
        ' filled box gives an open-ended range. The text goes through FormatDateForSQL and is
        ' appended as a literal.
        If tbD_BEG.Text.Length > 0 Then
            cmd_text += ", @D_BEG = " + FormatDateForSQL(tbD_BEG.Text.Trim)
        End If
        If tbD_END.Text.Length > 0 Then
            cmd_text += ", @D_END = " + FormatDateForSQL(tbD_END.Text.Trim)
        End If

        ' @RC is passed as a literal 0; the return code is read back from the RC column of the
        ' result set, not from an output parameter.
        cmd_text += ", @RC = 0"

        Try
            Dim DA As New SqlClient.SqlDataAdapter(cmd_text, gConString)
            ' The user's NSET value is bound as a real parameter, and a Nothing value is replaced
            ' with an empty string so the parameter always carries a value.
            DA.SelectCommand.Parameters.AddWithValue("@P_NSET", If(gUserNSet, ""))

            DS_Work.Clear()

            ' The timeout comes from the global gCommandTimeout rather than the adapter's default.
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill executes the statement; the procedure is expected to return a result set whose
            ' first row carries RC.
            DA.Fill(DS_Work)

            ' If no table or no row comes back, this indexing throws and the Catch branch reports
            ' it, so the function returns False.
            RC = Convert.ToInt32(DS_Work.Tables(0).Rows(0).Item("RC"))

            ' Возврат из функции.'
            If RC <> 0 Then
                ' При выполнении запроса произошла ошибка.'
                Select Case RC
                    ' RC 10 is the only code with a user-facing message; any other nonzero code is
                    ' reported as unhandled, with the code in the text.
                    Case 10
                        MsgError("Ошибка при выполнении массового закрытия/открытия Документов.", Header)
                    Case Else
                        MsgError("Необработанный код возврата процедуры DOCUMENTS_CLOSE_OPEN: " + RC.ToString, "Сообщение для программиста")
                End Select


                ' Leaves without refreshing the open forms and with the result still False.
                Exit Function
            Else
                ' Обновляем открытые формаы.'
                MDI.RefreshOpenForms(False)

            End If

        Catch ex As Exception
            ' Any exception, such as a failed connection, a timeout or a missing RC row, ends up
            ' here and yields False.
            MsgError("Ошибка при выполнении закрытия/открытия Документов." + vbCrLf + ex.Message.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            ' The shared connection is closed on every path, including the Exit Function calls in
            ' Try and Catch, because Finally runs before the function returns.
            gConString.Close()
        End Try

        ' Reached only when RC is 0, after the open MDI forms have been refreshed with False; the
        ' requisites version passes True instead.
        Documents_Close_Open_Doc = True
    End Function

    ''' <summary>
    ''' Same flow as the documents version, but it filters by the requisites resident combo and
    ''' flags, sends no date range, and passes True to MDI.RefreshOpenForms on success.
    ''' </summary>
    Private Function Documents_Close_Open_Rekvizit(ByVal prClose As Boolean) As Boolean

        Dim cmd_text As String
        Dim RC As Integer

        Dim DS_Work As New DataSet   'рабочий набор данных

        RC = 0

        Documents_Close_Open_Rekvizit = False

        '--------------------------------
        ' формируем текст команды.
        '--------------------------------
        cmd_text = "EXECUTE  DOCUMENTS_CLOSE_OPEN @BANK_ID	   = " & gBANK_ID.ToString & _
                    ",  @UID		   = " & BCCAS.Current.User.UID.ToString & _
                    ", @NSET        = @P_NSET"

        ' Блокировка.'
        If prClose Then
            cmd_text = cmd_text & ", @PR_CLOSE = '*'"
        End If
        '-------------------------------------------
        ' выбор резидента.
        '-------------------------------------------
        If cmbResidentsRekvizit.SelectedIndex > 0 Then
            ' Same index shift as on the documents tab: combo item n uses row n-1 of
            ' DS_Residents_Rekvizit.
            cmd_text += ", @RESIDENT_ID = " & DS_Residents_Rekvizit.Tables(0).Rows(cmbResidentsRekvizit.SelectedIndex - 1).Item("RESIDENT_ID")
        End If


        '----------------------------------------
        ' выбор типов информации.
        '----------------------------------------
        If cbResidents.Checked = True Then cmd_text += ", @RESIDENTS = 1"
        ' Unchecked boxes add no parameter; CheckRekvizit makes sure at least one is checked.
        If cbUpolnomr.Checked = True Then cmd_text += ", @UPOLNOMR = 1"
        If cbSchet.Checked = True Then cmd_text += ", @SCHET = 1"
        If cbIn_Part.Checked = True Then cmd_text += ", @IN_PART = 1"
        If cbIn_Part_Banks.Checked = True Then cmd_text += ", @IN_PART_BANKS = 1"


        cmd_text += ", @RC = 0"

        Try
            Dim DA As New SqlClient.SqlDataAdapter(cmd_text, gConString)
            DA.SelectCommand.Parameters.AddWithValue("@P_NSET", If(gUserNSet, ""))

            DS_Work.Clear()

            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS_Work)

            ' Same RC handling as the documents version; a missing row throws and is reported by
            ' Catch.
            RC = Convert.ToInt32(DS_Work.Tables(0).Rows(0).Item("RC"))

            ' Возврат из функции.'
            If RC <> 0 Then
                ' При выполнении запроса произошла ошибка.'
                Select Case RC
                    Case 10
                        MsgError("Ошибка при выполнении массового закрытия/открытия Реквизитов.", Header)
                    Case Else
                        MsgError("Необработанный код возврата процедуры DOCUMENTS_CLOSE_OPEN: " + RC.ToString, "Сообщение для программиста")
                End Select


                Exit Function
            Else
                ' Обновляем открытые формаы.'
                MDI.RefreshOpenForms(True)

            End If

        Catch ex As Exception
            MsgError("Ошибка при выполнении массового закрытия/открытия Реквизитов." + vbCrLf + ex.Message.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try

        Documents_Close_Open_Rekvizit = True
    End Function

    ''' <summary>
    ''' Same flow again for the VBK tab, with no resident filter and two optional date ranges.
    ''' </summary>
    Private Function Documents_Close_Open_VBK(ByVal prClose As Boolean) As Boolean

        Dim cmd_text As String
        Dim RC As Integer

        Dim DS_Work As New DataSet   'рабочий набор данных

        RC = 0

        Documents_Close_Open_VBK = False

        '--------------------------------
        ' формируем текст команды.
        '--------------------------------
        cmd_text = "EXECUTE  DOCUMENTS_CLOSE_OPEN @BANK_ID	   = " & gBANK_ID.ToString & _
                    ",  @UID		   = " & BCCAS.Current.User.UID.ToString & _
                    ", @NSET        = @P_NSET"

        ' Блокировка.'
        If prClose Then
            cmd_text = cmd_text & ", @PR_CLOSE = '*'"
        End If

        '----------------------------------------
        ' выбор типов информации.
        '----------------------------------------
        If chkVBK_PS.Checked = True Then cmd_text += ", @VBK_PS = 1"
        If chkVBK_OPLATA.Checked = True Then cmd_text += ", @VBK_OPLATA = 1"
        If chkVBK_PD.Checked = True Then cmd_text += ", @VBK_PD = 1"

        ' Дата постановки на учет контракта / договора.
        If tbD_PSBeg.Text.Length > 0 Then
            ' All four bounds are independent and each is added only when its box has text, so any
            ' mix of bounds can be sent, including none.
            cmd_text += ", @D_PS_BEG = " + FormatDateForSQL(tbD_PSBeg.Text.Trim)
        End If
        If tbD_PSEnd.Text.Length > 0 Then
            cmd_text += ", @D_PS_END = " + FormatDateForSQL(tbD_PSEnd.Text.Trim)
        End If

        ' Дата снятия с учета контракта / договора.
        If tbD_CLOSEBeg.Text.Length > 0 Then
            cmd_text += ", @D_CLOSE_BEG = " + FormatDateForSQL(tbD_CLOSEBeg.Text.Trim)
        End If

        If tbD_CLOSEEnd.Text.Length > 0 Then
            cmd_text += ", @D_CLOSE_END = " + FormatDateForSQL(tbD_CLOSEEnd.Text.Trim)
        End If


        cmd_text += ", @RC = 0"

        Try
            Dim DA As New SqlClient.SqlDataAdapter(cmd_text, gConString)
            DA.SelectCommand.Parameters.AddWithValue("@P_NSET", If(gUserNSet, ""))

            DS_Work.Clear()

            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS_Work)

            RC = Convert.ToInt32(DS_Work.Tables(0).Rows(0).Item("RC"))

            ' Возврат из функции.'
            If RC <> 0 Then
                ' При выполнении запроса произошла ошибка.'
                Select Case RC
                    Case 10
                        MsgError("Ошибка при выполнении массового закрытия/открытия информации ВБК.", Header)
                    Case Else
                        MsgError("Необработанный код возврата процедуры DOCUMENTS_CLOSE_OPEN: " + RC.ToString, "Сообщение для программиста")
                End Select


                Exit Function
            Else
                ' Обновляем открытые формаы.'
                MDI.RefreshOpenForms(False)

            End If

        Catch ex As Exception
            MsgError("Ошибка при выполнении закрытия/открытия информации ВБК." + vbCrLf + ex.Message.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try

        ' Reached only on RC 0, after the open forms have been refreshed with False, as for
        ' documents.
        Documents_Close_Open_VBK = True
    End Function


    ''' <summary>
    ''' Clicking the caption label toggles the residents checkbox, so the label behaves as part of
    ''' the checkbox.
    ''' </summary>
    Private Sub lbResidents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbResidents.Click
        cbResidents.Checked = Not cbResidents.Checked
    End Sub


    ''' <summary>
    ''' Resets the documents tab to all residents and no types; the date boxes keep their text.
    ''' </summary>
    Private Sub btnClearDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearDoc.Click
        ' The Items.Count guard covers a failed load, after which the combo has no items and
        ' setting index 0 would throw.
        If cmbResidentsDoc.Items.Count > 0 Then cmbResidentsDoc.SelectedIndex = 0
        cbDogovor.Checked = False
        cbPS.Checked = False
        cbOplata.Checked = False
        cbSpr_Val_Opr.Checked = False
        cbSpr_Confirm.Checked = False
        cbViolations.Checked = False
    End Sub

    Private Sub btnClearRekvizit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearRekvizit.Click
        cbResidents.Checked = False
        If cmbResidentsRekvizit.Items.Count > 0 Then cmbResidentsRekvizit.SelectedIndex = 0
        cbUpolnomr.Checked = False
        cbSchet.Checked = False
        cbIn_Part.Checked = False
        cbIn_Part_Banks.Checked = False

    End Sub

    Private Sub btnFindResidentDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResidentDoc.Click
        FindInCmb(cmbResidentsDoc, True, True, "RESIDENT", Nothing)
    End Sub

    ''' <summary>
    ''' Also resets the resident to the placeholder, so after it the run covers all residents.
    ''' </summary>
    Private Sub btnSelectAllRekvizit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAllRekvizit.Click
        cbResidents.Checked = True
        If cmbResidentsRekvizit.Items.Count > 0 Then cmbResidentsRekvizit.SelectedIndex = 0
        cbUpolnomr.Checked = True
        cbSchet.Checked = True
        cbIn_Part.Checked = True
        cbIn_Part_Banks.Checked = True

    End Sub

    Private Sub btnSelectAllDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAllDoc.Click
        If cmbResidentsDoc.Items.Count > 0 Then cmbResidentsDoc.SelectedIndex = 0
        cbDogovor.Checked = True
        cbPS.Checked = True
        cbOplata.Checked = True
        cbSpr_Val_Opr.Checked = True
        cbSpr_Confirm.Checked = True
        cbViolations.Checked = True
    End Sub

    ''' <summary>
    ''' Requisites run: check the selection, confirm, map the selector to prClose, then run with the
    ''' form locked.
    ''' </summary>
    Private Sub btnRunRekvizit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunRekvizit.Click
        Dim prClose As Boolean

        ' Проверка данных.'
        If CheckRekvizit() = False Then
            Exit Sub
        End If

        ' Answering No ends here with nothing sent; only index 1 of cmbPr_Close is worded as
        ' closing.
        If BCCAS.Message.Question("Вы уверены, что хотите выполнить массовое " & IIf(cmbPr_Close.SelectedIndex = 1, "закрытие", "открытие") & " информации для редактирования?", "", True) = Windows.Forms.DialogResult.No Then Exit Sub

        If cmbPr_Close.SelectedIndex = 1 Then
            prClose = True
        Else
            prClose = False
        End If

        SetFormDisabled()
        ' Refresh repaints the disabled controls before the synchronous database call blocks the
        ' UI thread.
        Refresh()

        If Documents_Close_Open_Rekvizit(prClose) Then
            If prClose Then
                MsgBox("Реквизиты закрыты для редактирования.", MsgBoxStyle.Information, Header)
            Else
                MsgBox("Реквизиты открыты для редактирования.", MsgBoxStyle.Information, Header)
            End If
        End If
        ' The form is re-enabled whether the run succeeded or not; failures were already reported
        ' inside the called function.
        SetFormEnabled()
    End Sub

    ''' <summary>
    ''' Documents run follows the same steps; its confirmation names the selected client, or all
    ''' clients when the placeholder is selected.
    ''' </summary>
    Private Sub btnRunDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunDoc.Click
        Dim prClose As Boolean

        ' Проверка данных.'
        If CheckDoc() = False Then
            Exit Sub
        End If

        If BCCAS.Message.Question("Вы уверены, что хотите выполнить массовое " & IIf(cmbPr_Close.SelectedIndex = 1, "закрытие", "открытие") & _
                                  " заданной в условиях отбора информации документов " & IIf(cmbResidentsDoc.SelectedIndex = 0, "всех Клиентов Банка", "Клиента Банка """ + cmbResidentsDoc.Text + """") & " для редактирования?", "", True) = Windows.Forms.DialogResult.No Then Exit Sub

        If cmbPr_Close.SelectedIndex = 1 Then
            prClose = True
        Else
            prClose = False
        End If

        SetFormDisabled()
        Refresh()

        If Documents_Close_Open_Doc(prClose) Then
            If prClose Then
                MsgBox("Документы закрыты для редактирования.", MsgBoxStyle.Information, Header)
            Else
                MsgBox("Документы открыты для редактирования.", MsgBoxStyle.Information, Header)
            End If
        End If
        SetFormEnabled()
    End Sub

    ''' <summary>
    ''' Returns False when no document type is checked. With a type checked, text in either date box
    ''' passes at once; with both boxes blank the user must confirm a run over all selected
    ''' documents.
    ''' </summary>
    Private Function CheckDoc() As Boolean
        CheckDoc = False
        If cbDogovor.Checked = False And cbPS.Checked = False And cbOplata.Checked = False And cbSpr_Val_Opr.Checked = False And cbSpr_Confirm.Checked = False And cbViolations.Checked = False Then
            Beep()
            MsgBox("Выберите тип информации для массового закрытия/открытия.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If

        ' Проверяем наличие диапазона дат документов при выполнении операции.'
        If (tbD_BEG.Text.Trim.Length = 0 And tbD_END.Text.Trim.Length = 0) = False Then
            CheckDoc = True
            Exit Function
        End If

        ' The wording here uses index 0 for opening, which matches the run handlers' use of index
        ' 1 for closing.
        If BCCAS.Message.Question("Не указан диапазон дат документов." + vbCrLf + _
                                       "При выполнении данной операции будут " & IIf(cmbPr_Close.SelectedIndex = 0, "открыты ", "закрыты ") & _
                                       "все выбранные документы.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
            Exit Function
        End If

        CheckDoc = True

    End Function

    ''' <summary>
    ''' Only requires at least one requisites type; this tab has no date range to confirm.
    ''' </summary>
    Private Function CheckRekvizit() As Boolean
        CheckRekvizit = False
        If cbResidents.Checked = False And cbUpolnomr.Checked = False And cbSchet.Checked = False And cbIn_Part.Checked = False And cbIn_Part_Banks.Checked = False Then
            Beep()
            MsgBox("Выберите тип информации для массового закрытия/открытия.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If

        CheckRekvizit = True

    End Function

    ''' <summary>
    ''' Only requires at least one VBK type; empty date ranges are accepted without a question.
    ''' </summary>
    Private Function CheckVBK() As Boolean
        CheckVBK = False
        If chkVBK_PS.Checked = False And chkVBK_OPLATA.Checked = False And chkVBK_PD.Checked = False Then
            Beep()
            MsgBox("Выберите тип информации для массового закрытия/открытия.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If

        CheckVBK = True

    End Function

    ''' <summary>
    ''' Enter in the operation selector jumps to the first filter of the active tab: 0 documents, 1
    ''' requisites, 2 VBK; other tab indexes leave focus where it is. Handled stops further
    ''' processing of the key.
    ''' </summary>
    Private Sub cmbPr_Close_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPr_Close.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Select Case TabDocClose_Open.SelectedIndex
                Case 0
                    cmbResidentsDoc.Focus()
                Case 1
                    cmbResidentsRekvizit.Focus()
                Case 2
                    tbD_PSBeg.Focus()
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Enter moves through the documents date range by hand: from the start box to the end box,
    ''' then from the end box to the resident combo.
    ''' </summary>
    Private Sub tbD_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            tbD_END.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each date box runs FormatInputDate when focus leaves it and FiltrInputDate on every text
    ''' change; the VBK date boxes use the same pair.
    ''' </summary>
    Private Sub tbD_BEG_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.Leave
        Call FormatInputDate(tbD_BEG, True)
    End Sub

    Private Sub tbD_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.TextChanged
        Call FiltrInputDate(tbD_BEG)
    End Sub

    Private Sub tbD_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            cmbResidentsDoc.Focus()
        End If
    End Sub

    Private Sub tbD_END_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.Leave
        Call FormatInputDate(tbD_END, True)
    End Sub

    Private Sub tbD_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        Call FiltrInputDate(tbD_END)
    End Sub

    ''' <summary>
    ''' The VBK date boxes move on with SelectNextControl: forward, tab-stop controls only, nested
    ''' ones included, wrapping at the end of the tab order.
    ''' </summary>
    Private Sub tbD_CLOSEBeg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CLOSEBeg.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_CLOSEBeg_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSEBeg.Leave
        Call FormatInputDate(tbD_CLOSEBeg, True)
    End Sub

    Private Sub tbD_CLOSEBeg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSEBeg.TextChanged
        Call FiltrInputDate(tbD_CLOSEBeg)
    End Sub

    Private Sub tbD_CLOSEEnd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CLOSEEnd.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_CLOSEEnd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSEEnd.Leave
        Call FormatInputDate(tbD_CLOSEEnd, True)
    End Sub

    Private Sub tbD_CLOSEEnd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSEEnd.TextChanged
        Call FiltrInputDate(tbD_CLOSEEnd)
    End Sub

    ''' <summary>
    ''' Unlike the documents clear, this also empties all four date bounds.
    ''' </summary>
    Private Sub btnClearVBK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearVBK.Click
        tbD_PSBeg.Text = ""
        tbD_PSEnd.Text = ""
        tbD_CLOSEBeg.Text = ""
        tbD_CLOSEEnd.Text = ""
        chkVBK_PS.Checked = False
        chkVBK_OPLATA.Checked = False
        chkVBK_PD.Checked = False
    End Sub

    ''' <summary>
    ''' Leaves the date bounds as they are and only checks the three types.
    ''' </summary>
    Private Sub btnSelectAllVBK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAllVBK.Click
        chkVBK_PS.Checked = True
        chkVBK_OPLATA.Checked = True
        chkVBK_PD.Checked = True
    End Sub

    Private Sub tbD_PSBeg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PSBeg.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PSBeg_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PSBeg.Leave
        Call FormatInputDate(tbD_PSBeg, True)
    End Sub

    Private Sub tbD_PSBeg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PSBeg.TextChanged
        Call FiltrInputDate(tbD_PSBeg)
    End Sub

    Private Sub tbD_PSEnd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PSEnd.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PSEnd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PSEnd.Leave
        Call FormatInputDate(tbD_PSEnd, True)
    End Sub

    Private Sub tbD_PSEnd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PSEnd.TextChanged
        Call FiltrInputDate(tbD_PSEnd)
    End Sub

    ''' <summary>
    ''' VBK run: same steps as the other tabs, using CheckVBK, with no resident named in the
    ''' confirmation.
    ''' </summary>
    Private Sub btnRunVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunVBK.Click
        Dim prClose As Boolean

        ' Проверка данных.'
        If CheckVBK() = False Then
            Exit Sub
        End If

        If BCCAS.Message.Question("Вы уверены, что хотите выполнить массовое " & IIf(cmbPr_Close.SelectedIndex = 1, "закрытие", "открытие") & _
                                  " заданной в условиях отбора информации ВБК для редактирования?", "", True) = Windows.Forms.DialogResult.No Then Exit Sub

        If cmbPr_Close.SelectedIndex = 1 Then
            prClose = True
        Else
            prClose = False
        End If

        SetFormDisabled()
        Refresh()

        If Documents_Close_Open_VBK(prClose) Then
            If prClose Then
                MsgBox("Документы закрыты для редактирования.", MsgBoxStyle.Information, Header)
            Else
                MsgBox("Документы открыты для редактирования.", MsgBoxStyle.Information, Header)
            End If
        End If
        SetFormEnabled()
    End Sub
#End Region


End Class

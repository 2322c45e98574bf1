' Code-behind for the contract card form. It covers the confirming-document grids, Enter-key
' navigation between fields, the contract number and authorisation, switching card sections,
' binding a contract (dogovor) to the card, the signer fields and the daily-transfer
' recommendation. Add, edit and delete handlers open a dialog or call a delete routine, then call
' ReadPD to refresh the grids. The section combo rebuilds the tab set and loads each section's
' grid only while that grid's DataSource is still Nothing. Fields such as _resident_id, _ps_id,
' _dog_id and _dog_npp identify the record that every dialog and stored procedure works on.
Imports ELSANOR.Common
Imports BCCAS.Security

Partial Public Class FrmUK_Contract
    Inherits Form

#Region "Функции работы с формами ПД(из выгрузки и вручную введенные), порученей и переводов"

    'Для отрисовки кнопок для головной и подчиненной сетки
    Private Sub gridPD_Dop_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridPD_Dop.CurrentCellChanged
        ' Both buttons first follow the user's edit and delete rights for the PD form. An empty
        ' grid then turns them off whatever the rights are, so this order must stay.
        btnEditPD_Dop.Enabled = MDI.IsAccess(MDI.MDIForm.PD, BCCAS.Security.User.Access.Edit)
        btnRemovePD_Dop.Enabled = MDI.IsAccess(MDI.MDIForm.PD, BCCAS.Security.User.Access.Delete)
        If gridPD_Dop.RowCount = 0 Then
            btnEditPD_Dop.Enabled = False
            btnRemovePD_Dop.Enabled = False
        End If
    End Sub
    Private Sub gridPD_Dop_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles gridPD_Dop.CellMouseClick
        ' Sum and delete-all are available only while at least one row is chosen. Clicking a cell
        ' can change the chosen set, so the state is rechecked here.
        If (gridPD_Dop.RowCount > 0) AndAlso (gridPD_Dop.ChosenRowCount > 0) Then
            btnSumPD_Dop.Enabled = True
            btnDelAll_PD_Dop.Enabled = True
        Else
            btnSumPD_Dop.Enabled = False
            btnDelAll_PD_Dop.Enabled = False
        End If
    End Sub
    Private Sub gridPD_Dop_KeyPress(sender As Object, e As KeyPressEventArgs) Handles gridPD_Dop.KeyPress
        ' Same rule as the mouse handler, so that choosing rows from the keyboard updates the
        ' buttons too.
        If (gridPD_Dop.RowCount > 0) AndAlso (gridPD_Dop.ChosenRowCount > 0) Then
            btnSumPD_Dop.Enabled = True
            btnDelAll_PD_Dop.Enabled = True
        Else
            btnSumPD_Dop.Enabled = False
            btnDelAll_PD_Dop.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Works only while the first section-3 tab is shown. PD_TYPE 0 opens the plain document dialog
    ''' in insert mode. Any other value opens the VBK confirming-document dialog with id 0, which
    ''' means a new record.
    ''' </summary>
    Private Sub PD_Add(ByVal PD_TYPE As Integer)
        If tabs.SelectedTab Is tabRIII_I Then
            If PD_TYPE = 0 Then
                Dim f As New FrmPDD(Action.Insert, _resident_id, 0, _ps_id)
                f.ShowDialog()
            Else
                'PD_TYPE = 1 = Переводная ВБК необходимо добавить в ПД_Перевода - подтверждающие документы, приложение N 2 к инструкции Банка России от 04.04.2012 №135-И
                Dim F As New FrmSPR_CONFIRM_VBKD(_resident_id, _ps_id, 0)
                F.ShowDialog()
            End If
            ' The grids are reread after the dialog closes, even when the user cancelled.
            ReadPD()
        End If
    End Sub

    Private Sub PD_Edit(ByVal PD_TYPE As Integer, ByVal PD_ID As Integer)
        ' Only PD_TYPE 1 goes to the VBK dialog here, and every other value goes to FrmPDD. PD_Add
        ' splits on 0 instead, so a type other than 0 or 1 would be added and edited through
        ' different dialogs.
        If PD_TYPE = 1 Then
            'PD_TYPE = 1 = Переводная ВБК необходимо добавить в ПД_Перевода - подтверждающие документы, приложение N 2 к инструкции Банка России от 04.04.2012 №135-И
            Dim F As New FrmSPR_CONFIRM_VBKD(_resident_id, _ps_id, PD_ID)
            F.ShowDialog()
        Else
            Dim fd As New FrmPDD(Action.Edit, _resident_id, PD_ID, _ps_id)
            fd.ShowDialog()
        End If
        ' Refreshing here keeps both grids in step after an edit, whichever grid the edit started
        ' from.
        ReadPD()
    End Sub

    ''' <summary>
    ''' Unlike add and edit, this does not refresh the grids, so callers must call ReadPD. The
    ''' optional flags let a caller skip the confirmation prompt and the success message, for
    ''' example when deleting many rows in a row.
    ''' </summary>
    Private Sub PD_Delete(ByVal PD_TYPE As Integer, ByVal PD_ID As Integer, Optional ByVal isQuestion As Boolean = True,
                          Optional ByVal isMessageOK As Boolean = True)
        ' A No answer returns before anything is deleted. With isQuestion False the prompt is
        ' never shown.
        If isQuestion AndAlso (BCCAS.Message.Question("Подтверждающий документ будет удалён без возможности восстановления.", "Вы уверены, что хотите удалить ПД?", "Удаление ПД", True) = System.Windows.Forms.DialogResult.No) Then
            Return
        End If
        If PD_TYPE = 1 Then
            'PD_TYPE = 1 = Переводная ВБК необходимо добавить в ПД_Перевода - подтверждающие документы, приложение N 2 к инструкции Банка России от 04.04.2012 №135-И
            FrmSPR_CONFIRM_VBKD.SPR_CONFIRM_VBK_DELETE(_resident_id, _ps_id, PD_ID, isMessageOK)
        Else
            ' The plain document delete takes no _ps_id, while the VBK delete does.
            FrmPDD.SPR_CONFIRM_DELETE(_resident_id, PD_ID, isMessageOK)
        End If
    End Sub

    Private Sub btnAddPD_Click(sender As Object, e As EventArgs) Handles btnAddPD.Click
        ' The add button only drops down a menu under itself. The actual add path is chosen from
        ' that menu.
        mnuQuestionOplataPD.Show(btnAddPD, 0, btnAddPD.Height)
    End Sub

    Private Sub btnEditPD_Click(sender As Object, e As EventArgs) Handles btnEditPD.Click
        If gridPD.CurrentRow Is Nothing Then Exit Sub
        ' The cell values are passed as formatted values and converted implicitly to the Integer
        ' parameters.
        PD_Edit(gridPD.CurrentRow.Cells("PD_TYPE").FormattedValue, gridPD.CurrentRow.Cells("PD_ID").FormattedValue)
    End Sub

    Private Sub btnEditPD_Dop_Click(sender As Object, e As EventArgs) Handles btnEditPD_Dop.Click
        If gridPD_Dop.CurrentRow Is Nothing Then Exit Sub
        PD_Edit(gridPD_Dop.CurrentRow.Cells("II_PD_TYPE").FormattedValue, gridPD_Dop.CurrentRow.Cells("II_PD_ID").FormattedValue)
    End Sub

    Private Sub btnRemovePD_Click(sender As Object, e As EventArgs) Handles btnRemovePD.Click
        If gridPD.CurrentRow Is Nothing Then Exit Sub
        ' Type-1 rows with a non-empty PRIM_VBK_GR12 value cannot be deleted. The user gets a
        ' message and nothing is removed.
        If (gridPD.CurrentRow.Cells("PD_TYPE").FormattedValue = 1) AndAlso (gridPD.CurrentRow.Cells("PRIM_VBK_GR12").FormattedValue.ToString().Length > 0) Then
            BCCAS.Message.Information("Подтверждающие документы из переводной ВБК, информация которых основана на данных деклараций на товары, принятых из ФТС, не подлежат удалению.", "")
            Return
        End If
        ' PD_Delete asks for confirmation itself, and the grid is reread afterwards whether or not
        ' the user confirmed.
        PD_Delete(gridPD.CurrentRow.Cells("PD_TYPE").FormattedValue, gridPD.CurrentRow.Cells("PD_ID").FormattedValue)
        ReadPD()
    End Sub

    Private Sub btnRemovePD_Dop_Click(sender As Object, e As EventArgs) Handles btnRemovePD_Dop.Click
        If gridPD_Dop.CurrentRow Is Nothing Then Exit Sub
        ' The lower grid applies the same protection rule, using its II_-prefixed column names.
        If (gridPD_Dop.CurrentRow.Cells("II_PD_TYPE").FormattedValue = 1) AndAlso (gridPD_Dop.CurrentRow.Cells("II_PRIM_VBK_GR12").FormattedValue.ToString().Length > 0) Then
            BCCAS.Message.Information("Подтверждающие документы из переводной ВБК, информация которых основана на данных деклараций на товары, принятых из ФТС, не подлежат удалению.", "")
            Return
        End If
        PD_Delete(gridPD_Dop.CurrentRow.Cells("II_PD_TYPE").FormattedValue, gridPD_Dop.CurrentRow.Cells("II_PD_ID").FormattedValue)
        ReadPD()
    End Sub

    Private Sub btnSumPD_Click(sender As Object, e As EventArgs) Handles btnSumPD.Click
        ' Both sum buttons open the same context menu, placed under whichever button was pressed.
        cntMnuSum.Show(btnSumPD, 0, btnSumPD.Height)
    End Sub

    Private Sub btnDelAllPD_Click(sender As Object, e As EventArgs) Handles btnDelAllPD.Click
        ' Bulk deletion works from the grid passed in, so the upper and lower grids share one
        ' routine.
        DocumentsDelete(gridPD)
    End Sub

    Private Sub btnSumPD_Dop_Click(sender As Object, e As EventArgs) Handles btnSumPD_Dop.Click
        cntMnuSum.Show(btnSumPD_Dop, 0, btnSumPD_Dop.Height)
    End Sub

    Private Sub btnDelAll_PD_Dop_Click(sender As Object, e As EventArgs) Handles btnDelAll_PD_Dop.Click
        DocumentsDelete(gridPD_Dop)
    End Sub

#End Region
    ''' <summary>
    ''' Walks the control tree recursively and attaches Control_KeyDown to every control that takes
    ''' tab focus and is not a Button. Buttons are left out so that Enter still presses them.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each ctrl As Control In parent.Controls
            If ctrl.TabStop And Not TypeOf (ctrl) Is Button Then AddHandler ctrl.KeyDown, AddressOf Control_KeyDown
            ' Recursion reaches controls nested inside panels, group boxes and tab pages.
            If ctrl.Controls.Count > 0 Then AddHandlerKeyDown(ctrl)
        Next
    End Sub
    'переход по курсору по полям вместо стандартного tab
    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' This is a repeated guard, because the handler is Public and could be attached to a
        ' button elsewhere.
        If TypeOf sender Is Button Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Marking the key as handled stops the default Enter behaviour. Focus then moves
            ' forward in tab order, into nested containers and wrapping at the end.
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

#Region "Раздел 1. Работа с полями вкладки"
    Private Sub btnFillNAMEB_OFORM_Click(sender As Object, e As EventArgs) Handles btnFillNAMEB_OFORM.Click
        Dim f As New FrmBankSelectName()
        If f.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tbNAMEB_OFORM.Text = f.NameBank
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released
        ' explicitly here.
        f.Dispose()
    End Sub

    'Сделать полужирным поле при выборе
    Private Sub cmbContractCode_DropDown(sender As Object, e As EventArgs) Handles cmbContractCode.DropDown
        ' The font is regular while the list is open and bold once it closes. The chosen value
        ' therefore stands out on the card.
        cmbContractCode.Font = New System.Drawing.Font(cmbContractCode.Font, System.Drawing.FontStyle.Regular)
    End Sub
    Private Sub cmbContractCode_DropDownClosed(sender As Object, e As EventArgs) Handles cmbContractCode.DropDownClosed
        cmbContractCode.Font = New System.Drawing.Font(cmbContractCode.Font, System.Drawing.FontStyle.Bold)
    End Sub

    Private Sub cmbContractCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbContractCode.SelectedIndexChanged
        ' Length is used as a Boolean, so any non-empty text passes.
        If cmbContractCode.Text.Length Then
            ' The first character of the code is converted implicitly to Integer, so list entries
            ' are expected to start with a digit. That digit is the @TYPE sent to the numbering
            ' procedure.
            Dim Val_p1 As Integer = cmbContractCode.Text.Substring(0, 1)


            'при добавлении УКДО
            If _userOperation = Action.Insert Then

                ' A new number is generated only when a new card is being inserted. An existing
                ' card keeps its number when the code changes.
                Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.MAKE_N_PS", CommandType.StoredProcedure)
                cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                cmd.Parameters.AddWithValue("@TYPE", Val_p1)
                cmd.Parameters.AddWithValue("@BASE_DATE", Common.gBaseDate)


                Dim info As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)
                If info.Status <> ExecuteCommandStatus.Success Then
                    BCCAS.Message.Error("Ошибка при формировании уникального номера контракта.", info.Error, Me.Text)
                    ' On failure the number falls back to a four-character prefix built from the
                    ' base date: the last two digits of the year, then the month padded to two
                    ' digits. Month 5, for example, becomes 05.
                    tbN_UK.Text = Common.gBaseDate.Year.ToString.PadLeft(4, "0"c).Substring(2, 2) + Common.gBaseDate.Month.ToString.PadLeft(2, "0"c).Substring(0, 2)
                Else
                    ' The number comes from the first column of the first returned row.
                    tbN_UK.Text = info.DT.Rows(0).Item(0).ToString()
                    ' Selects the four characters after the first four, so the user can overtype
                    ' that part straight away.
                    tbN_UK.Select(4, 4)
                End If

            End If
        End If
    End Sub
    Private Sub cmbPR_RES_DropDown(sender As Object, e As EventArgs) Handles cmbPR_RES.DropDown
        cmbPR_RES.Font = New System.Drawing.Font(cmbPR_RES.Font, System.Drawing.FontStyle.Regular)
    End Sub
    Private Sub cmbPR_RES_DropDownClosed(sender As Object, e As EventArgs) Handles cmbPR_RES.DropDownClosed
        cmbPR_RES.Font = New System.Drawing.Font(cmbPR_RES.Font, System.Drawing.FontStyle.Bold)
    End Sub

    Private Sub tbD_UK_TextChanged(sender As Object, e As EventArgs) Handles tbD_UK.TextChanged
        FiltrInputDate(tbD_UK)
    End Sub

    Private Sub tbD_UK_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tbD_UK.Validating
        ' An invalid date cancels validation, which keeps focus in the field and skips the address
        ' check below.
        If Not FormatInputDateWithValidating(sender) Then
            e.Cancel = True
            Exit Sub
        End If
        ' The addresses are checked only after a valid contract date has been accepted.
        CheckAddress() 'проверка на правильность адресов 
    End Sub

    Private Sub tbD_PRED_TextChanged(sender As Object, e As EventArgs) Handles tbD_PRED.TextChanged
        FiltrInputDate(tbD_PRED)
    End Sub

    Private Sub tbD_PRED_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tbD_PRED.Validating
        If Not FormatInputDateWithValidating(sender) Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub btnAuthor_Click(sender As Object, e As EventArgs) Handles btnAuthor.Click
        'проверка на правильность заполнения полей
        Dim ViolationInsert As Integer = 0 'Для автоматического создания нарушения т. к. необходимые поля не заполнены
        ' A result of 3 stops authorisation entirely. A result of 1 lets it go ahead, and once the
        ' toggle succeeds a violation is recorded through ViolationAdd.
        ViolationInsert = CheckViolations(_ps_id)
        If ViolationInsert = 3 Then Exit Sub ' если не заполнены данные невозможно авторизовать контракт

        ' The reference passed is the number, both registration parts and the first characters of
        ' the two codes, joined by slashes. For example 12345678, 0001, 0000 and codes starting
        ' with 1 and 2 give 12345678/0001/0000/1/2. The last argument is True when the button
        ' caption asks to authorise, so the caption itself holds the state.
        If FrmMDI_UK.Authorise(_resident_id, _ps_id,
                               tbN_UK.Text + "/" + tbRegN1.Text.Trim + "/" + tbRegN2.Text.Trim + "/" +
                               cmbContractCode.Text.Substring(0, 1) + "/" + cmbPR_RES.Text.Substring(0, 1),
                               btnAuthor.Text = "Авторизовать") Then
            ' On success the caption flips. The stored authorisation time is read back from the
            ' database, not taken from the clock.
            If btnAuthor.Text = "Авторизовать" Then
                btnAuthor.Text = "Отменить авторизацию"
                tbD_AUTHORISE.Text = Format(CDate(VK.Read_PS_REKV_by_ID(_resident_id, _ps_id, "D_AUTHORISE")), "dd.MM.yyyy HH:mm")
            Else
                btnAuthor.Text = "Авторизовать"
                tbD_AUTHORISE.Text = ""
            End If

            'добавление наушения
            If ViolationInsert = 1 Then ViolationAdd(_ps_id)
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub cmbVBKSection_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbVBKSection.SelectedIndexChanged

        ' Tag holds the index of the last section shown. currentTabs maps that index to the tab
        ' that was active in it, so returning to a section reopens the same tab.
        Dim c As ComboBox = DirectCast(sender, ComboBox)
        ' Если ничего не выбрано, то сразу выходим.
        If c.SelectedItem Is Nothing Then Exit Sub
        If c.Tag IsNot Nothing Then
            ' В Tag запоминаем предыдущее выделение. Если это тоже самое, то выходим, это надо при обновлении комбобокса, т.к. он может запускать обработчик при обновлении
            If c.Tag = c.SelectedIndex Then Exit Sub
            ' The active tab is saved under the old section index before the tab set is replaced.
            If currentTabs.ContainsKey(c.Tag) Then
                currentTabs.Item(c.Tag) = tabs.SelectedTab
            Else
                currentTabs.Add(c.Tag, tabs.SelectedTab)
            End If
            ' Tag is updated only once a previous value exists. On the very first selection it is
            ' set further below, and no tab is saved.
            c.Tag = c.SelectedIndex
        End If

        ' Layout stays suspended across the clear-and-add so that the tabs do not flicker. It is
        ' resumed near the end of the method.
        tabs.SuspendLayout() 'начало подавления обновлений интерфейса, чтобы убрать мерцание

        ' The three signer combo texts are saved before the tab pages are removed and put back
        ' after the rebuild, so the rebuild does not lose what the user typed.
        TunerComboboxWithDS(0)

        ' All pages are removed each time, because every section has its own set of tabs.
        tabs.TabPages.Clear()    ' удаляем все закладки ТабПейдж чтобы потом добавить т.к. у каждого раздела карточки свой набор вкладок

        Cursor = Cursors.WaitCursor
        ' Each section loads its grid only while the grid's DataSource is Nothing. Later visits
        ' reuse the data already loaded.
        Select Case c.SelectedValue
            'Раздел 1 карточки УКДО '-------------------------------------------------------
            Case "R1"
                tabs.TabPages.AddRange(New System.Windows.Forms.TabPage() {tabResidentDetails, tabPartnersDetails, tabDogovorDetails, tabPerevodInfo, tabPereofInfo, tabRI_6, tabRI_7, tabResidentDetails_8, tabThirdParty})
                'Раздел 2. Информация о поступивших и ввозимых из РФ денежных средствах в рамках УКДО
            Case "R2"
                tabs.TabPages.Add(tabOplataInfo)
                If gridOplata.DataSource Is Nothing Then ReadOplata()

                'Раздел 3. Информация о подтверждающих документах и исполнении обязательств по УКДО
            Case "R3"
                tabs.TabPages.AddRange(New System.Windows.Forms.TabPage() {tabRIII_I, tabRIII_II})
                If gridPD.DataSource Is Nothing Then ReadPD()
                'Раздел 4. Информация о выявленных нарушениях (применению санкций) в рамках УКДО
            Case "R4"
                tabs.TabPages.AddRange(New System.Windows.Forms.TabPage() {tabRIV_I, tabRIV_II})
                If gridVIOLATIONS_IV_I.DataSource Is Nothing Then ReadViolations()
                'Раздел 5. Информация о сумме неисполненных обязательств по возврату денежных, средств в целях возврата полученных по договору денежных средств и/или процентов за пользование денежными средствами, начисленных на полученную сумму денежных средств, и/или возврата поступивших денежных средств с последующими операциями по списанию средств
            Case "R5"
                tabs.TabPages.Add(tabSaldo)
                If gridSaldo.DataSource Is Nothing Then ReadSaldo()
                'Раздел ДОП. Дополнительная информация по УКДО
            Case "DOP"
                tabs.TabPages.AddRange(New System.Windows.Forms.TabPage() {tabDopInfo, tabSignatures})
            Case "4512U"
                tabs.TabPages.AddRange(New System.Windows.Forms.TabPage() {tabDailyTransfer, tabDailyTransfer_ECopy})
                If gridES.DataSource Is Nothing Then
                    Read4512U()
                End If
            Case "172U"
                'Раздел 1
                'Тип контракта берется вкладки  раздела 1 

                If ((cmbContractCode.Text.Length > 0) AndAlso ((cmbContractCode.Text.Substring(0, 1) = "1") Or (cmbContractCode.Text.Substring(0, 1) = "9"))) Then
                    ' This tab is added only when the contract code starts with 1 or 9. For any
                    ' other code this section shows no tabs at all.
                    tabs.TabPages.Add(tab172U)
                    If gridU172Info.DataSource Is Nothing Then
                        ReadU172()
                        tbU172D_BEG.Text = "01.04.2022"
                    End If
                End If


        End Select
        ' The cursor is reset after the Select, whichever case ran.
        Cursor = Cursors.Default

        '----------------------------- для более быстрого открытия закладок открываем только нужные стартовые закладки, дальше их будет выбирать пользователь сам.
        If c.Tag Is Nothing Then
            ' On the first selection only the index is stored, and the section's default first tab
            ' stays active.
            c.Tag = c.SelectedIndex
        Else
            ' The remembered tab is restored only when this section was visited before.
            If currentTabs.ContainsKey(c.SelectedIndex) Then tabs.SelectedTab = currentTabs.Item(c.SelectedIndex)
        End If

        ' False resumes layout without forcing an immediate relayout.
        tabs.ResumeLayout(False) 'конец подавления обновлений интерфейса
        ' The saved combo texts are put back last, after the tab pages are visible again.
        TunerComboboxWithDS(1)
    End Sub
    ''' <summary>
    ''' Type 0 saves the three signer combo texts into the form fields and any other value writes
    ''' them back. The pair must be called in that order around a change that can reset the combos.
    ''' </summary>
    Private Sub TunerComboboxWithDS(ByVal type As Integer)
        If type = 0 Then
            scmbUPOLNOMBText = cmbFIOUpolnomB.Text
            scmbUPOLNOMR1Text = cmbFIOUpolnomR1.Text
            scmbUPOLNOMR2Text = cmbFIOUpolnomR2.Text
        Else
            cmbFIOUpolnomB.Text = scmbUPOLNOMBText
            cmbFIOUpolnomR1.Text = scmbUPOLNOMR1Text
            cmbFIOUpolnomR2.Text = scmbUPOLNOMR2Text
        End If
    End Sub
#End Region

#Region "Раздел 1. Информация подлежащая вводу для контрактов экспорта/импорта"
    Private Sub tbN_KONTR_TextChanged(sender As Object, e As EventArgs) Handles tbN_KONTR.TextChanged
        If tbN_KONTR.Text.Trim().Length > 0 Then
            btnEditDogovor.Enabled = True
            BtnClrDogovor.Enabled = True
        Else
            btnEditDogovor.Enabled = False
            BtnClrDogovor.Enabled = False
        End If
    End Sub


#Region "Вкладка 'Сведения о договоре (контракте), дополнительном соглашении, приложении к договору'"

    Private Sub btnDogovorSelect_Click(sender As Object, e As EventArgs) Handles btnDogovorSelect.Click
        ' Zero is passed when no contract is bound yet. The contract type is the first digit of
        ' the contract code, or -1 when no code is chosen.
        Dim f As New FrmDogovorSelection(MDI.MDIForm.UK, _resident_id, _ps_id,
                                         IIf(_dog_id > 0, _dog_id, 0), IIf(_dog_npp > 0, _dog_npp, 0),
                                         If(cmbContractCode.Text.Length > 0, CInt(cmbContractCode.Text.Substring(0, 1)), -1))
        f.ShowDialog()
        If Not f.DOGOVOR_INFO Is Nothing Then
            With f.DOGOVOR_INFO
                'Если изменений нет, то не перечитываем контракт
                If _dog_id = 0 Or CInt(.Cells("DOG_ID").Value) <> _dog_id Or CInt(.Cells("DOG_NPP").Value) <> _dog_npp Then
                    ' The fields are copied and the contract reread only when no contract was
                    ' bound before or the id or npp differs. Both comparisons use Or, so every
                    ' cell is converted even when the first condition already holds.
                    _dog_id = .Cells("DOG_ID").Value
                    _dog_npp = .Cells("DOG_NPP").Value
                    tbN_KONTR.Text = .Cells("N_KONTR").FormattedValue
                    tbD_KONTR.Text = .Cells("D_KONTR").FormattedValue
                    tbN_DOPSOGL.Text = .Cells("N_DOPSOGL").FormattedValue
                    tbD_DOPSOGL.Text = .Cells("D_DOPSOGL").FormattedValue
                    tbKVALK.Text = .Cells("KVALK").FormattedValue
                    tbSUMK.Text = .Cells("SUMK").FormattedValue
                    tbD_END.Text = .Cells("D_END").FormattedValue
                    _dog_type = .Cells("VID_KONTR").FormattedValue
                    ReadDogovor(True)
                End If
            End With
        End If
    End Sub

    Private Sub btnAddDogovor_Click(sender As Object, e As EventArgs) Handles btnAddDogovor.Click
        Dim f As New FrmDOGOVOR_Contract(ACTION.Insert, _resident_id, _dog_id, _dog_npp, True, If(cmbContractCode.Text.Length > 0, cmbContractCode.Text.Substring(0, 1), ""), True)
        f.ShowDialog()
        ' The new contract is taken only when the dialog returns both a positive id and a positive
        ' npp. A cancelled insert therefore leaves the bound contract unchanged.
        If f.NewDOG_ID > 0 And f.NewDOG_NPP > 0 Then
            _dog_id = f.NewDOG_ID
            _dog_npp = f.NewDOG_NPP
            ReadDogovor(False)
        End If
    End Sub

    Private Sub btnEditDogovor_Click(sender As Object, e As EventArgs) Handles btnEditDogovor.Click
        Dim f As New FrmDOGOVOR_Contract(ACTION.Edit, _resident_id, _dog_id, _dog_npp, True, "", True)
        f.ShowDialog()
        ' The contract is reread after the dialog whatever the user did, so edits made there show
        ' up on the card.
        ReadDogovor(False)
    End Sub

    Private Sub BtnClrDogovor_Click(sender As Object, e As EventArgs) Handles BtnClrDogovor.Click
        _dog_id = 0
        _dog_npp = 0
        ' Clearing the contract number raises its TextChanged event, which disables the edit and
        ' clear buttons.
        tbN_KONTR.Text = ""
        tbD_KONTR.Text = ""
        tbN_DOPSOGL.Text = ""
        tbD_DOPSOGL.Text = ""
        tbKVALK.Text = ""
        tbNameValw.Text = ""
        tbSUMK.Text = ""
        tbD_END.Text = ""
        ReadDogovor(True)
    End Sub

    Private Sub tbKVALK_TextChanged(sender As Object, e As EventArgs) Handles tbKVALK.TextChanged
        Dim shortName As String = ""
        Dim fullName As String = ""
        ' The name is cleared first, so an unknown currency code never leaves the previous name
        ' showing.
        tbNameValw.Text = ""
        ' The short name is shown only when the lookup returns 0.
        If VK.ReadValutaName(tbKVALK.Text, shortName, fullName) = 0 Then
            tbNameValw.Text = shortName
        End If
    End Sub
    Private Sub tbSUMK_TextChanged(sender As Object, e As EventArgs) Handles tbSUMK.TextChanged
        ' The amount is reformatted on every change.
        FormatInputSum(tbSUMK, 22) ' плюс форматируем сумму
    End Sub
    Private Sub cmbFIOUpolnomR1_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR1.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only for a user pick. The position (DOL) is read from the
        ' DataRowView bound to the chosen item.
        If cmbFIOUpolnomR1.SelectedItem Is Nothing Then
            tbDOLUpolnomR1.Text = ""
        Else
            tbDOLUpolnomR1.Text = DirectCast(cmbFIOUpolnomR1.SelectedItem, DataRowView).Item("DOL").ToString
        End If
    End Sub
    Private Sub cmbFIOUpolnomR1_TextChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR1.TextChanged
        ' TextChanged also covers text set by code, such as the restore in TunerComboboxWithDS.
        ' Empty text drops the selection, and typed text that matches no item clears the position.
        If cmbFIOUpolnomR1.Text.Length = 0 Then
            cmbFIOUpolnomR1.SelectedIndex = -1
            tbDOLUpolnomR1.Text = ""
        Else
            If cmbFIOUpolnomR1.SelectedItem Is Nothing Then
                tbDOLUpolnomR1.Text = ""
            Else
                tbDOLUpolnomR1.Text = DirectCast(cmbFIOUpolnomR1.SelectedItem, DataRowView).Item("DOL").ToString
            End If
        End If
    End Sub
    Private Sub cmbFIOUpolnomR2_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR2.SelectionChangeCommitted
        If cmbFIOUpolnomR2.SelectedItem Is Nothing Then
            tbDOLUpolnomR2.Text = ""
        Else
            tbDOLUpolnomR2.Text = DirectCast(cmbFIOUpolnomR2.SelectedItem, DataRowView).Item("DOL").ToString
        End If
    End Sub
    Private Sub cmbFIOUpolnomR2_TextChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR2.TextChanged
        If cmbFIOUpolnomR2.Text.Length = 0 Then
            cmbFIOUpolnomR2.SelectedIndex = -1
            tbDOLUpolnomR2.Text = ""
        Else
            If cmbFIOUpolnomR2.SelectedItem Is Nothing Then
                tbDOLUpolnomR2.Text = ""
            Else
                tbDOLUpolnomR2.Text = DirectCast(cmbFIOUpolnomR2.SelectedItem, DataRowView).Item("DOL").ToString
            End If
        End If
    End Sub
    Private Sub cmbFIOUpolnomB_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbFIOUpolnomB.SelectionChangeCommitted
        If cmbFIOUpolnomB.SelectedItem Is Nothing Then
            tbDOLUpolnomB.Text = ""
        Else
            tbDOLUpolnomB.Text = DirectCast(cmbFIOUpolnomB.SelectedItem, DataRowView).Item("DOL").ToString
        End If
    End Sub
    Private Sub cmbFIOUpolnomB_TextChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomB.TextChanged
        If cmbFIOUpolnomB.Text.Length = 0 Then
            cmbFIOUpolnomB.SelectedIndex = -1
            tbDOLUpolnomB.Text = ""
        Else
            If cmbFIOUpolnomB.SelectedItem Is Nothing Then
                tbDOLUpolnomB.Text = ""
            Else
                tbDOLUpolnomB.Text = DirectCast(cmbFIOUpolnomB.SelectedItem, DataRowView).Item("DOL").ToString
            End If
        End If
    End Sub

#End Region
    Private Sub tbDatePodpisiB_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiB.TextChanged
        FiltrInputDate(tbDatePodpisiB)
    End Sub

    Private Sub tbDatePodpisiB_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tbDatePodpisiB.Validating
        ' As with the other date fields, invalid input cancels validation and keeps focus in the
        ' field.
        If Not FormatInputDateWithValidating(sender) Then
            e.Cancel = True
        End If

    End Sub
    Private Sub tbDatePodpisiR1_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiR1.TextChanged
        FiltrInputDate(tbDatePodpisiR1)
    End Sub

    Private Sub tbDatePodpisiR1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tbDatePodpisiR1.Validating
        If Not FormatInputDateWithValidating(sender) Then
            e.Cancel = True
        End If

    End Sub
    Private Sub tbDatePodpisiR2_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiR2.TextChanged
        FiltrInputDate(tbDatePodpisiR2)
    End Sub

    Private Sub tbDatePodpisiR2_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tbDatePodpisiR2.Validating
        If Not FormatInputDateWithValidating(sender) Then
            e.Cancel = True
        End If

    End Sub
#End Region

#Region "РАЗДЕЛ Д. ЕЖЕДНЕВНЫЙ ВЗАИМОЗАЧЕТ ПО 4512У"
    Private Sub tbD_REC_SEND_TextChanged(sender As Object, e As EventArgs) Handles tbD_REC_SEND.TextChanged
        FiltrInputDate(tbD_REC_SEND)
    End Sub

    Private Sub tbD_REC_SEND_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tbD_REC_SEND.Validating
        If Not FormatInputDateWithValidating(sender) Then
            e.Cancel = True
        End If
    End Sub
    Private Sub DailyTransferEnabled()
        ' While inserting a card, or for an audit user, the comment field and both buttons are
        ' disabled. Nothing can be recommended before the card exists.
        If _userOperation = ACTION.Insert Or BCCAS.Current.User.IsAUDIT Then
            tbPRIM_REC_SEND.Enabled = False
            btn4512Clear.Enabled = False
            btn4512Rec.Enabled = False
            Exit Sub
        End If
        tbPRIM_REC_SEND.Enabled = True
        ' Clearing is offered only when a recommendation date is already set.
        btn4512Clear.Enabled = If(tbD_REC_SEND.Text.Length > 0, True, False)
        btn4512Rec.Enabled = True
    End Sub

    ''' <summary>
    ''' Shared, so it can be called without an open card. Passing Nothing as the date sends DBNull,
    ''' which removes the recommendation; any other value sets it. It returns False and shows an
    ''' error when the command fails or the return value is non-zero.
    ''' </summary>
    Public Shared Function RecommendtoTransfer(ByVal resident_id As Integer, ByVal ps_id As Integer, ByVal ReccomendDate As Object, ByVal ReccomendReason As String) As Boolean
        Dim cmd_Transfer As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_D_REC_SEND_FTS", CommandType.StoredProcedure)
        With cmd_Transfer.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", resident_id)
            .AddWithValue("@PS_ID", ps_id)
            ' The date argument is an Object so that Nothing can mean removal. Any other value
            ' must convert to a DateTime.
            .AddWithValue("@D_REC_SEND_FTS", If(ReccomendDate IsNot Nothing, CObj(Convert.ToDateTime(ReccomendDate)), DBNull.Value))
            .AddWithValue("@PRIM_REC_SEND_FTS", ReccomendReason)
            .AddWithValue("@UID", BCCAS.Current.User.UID)
            .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
        End With
        Dim result As ExecuteInfo = Sql.ExecuteCommand(cmd_Transfer)
        If result.Status <> ExecuteCommandStatus.Success Or result.ReturnValue <> 0 Then
            BCCAS.Message.Error("Ошибка при изменении информации о рекомендации к передаче в рамках 4512-У.", "")
            Return False
        Else
            ' The success message depends on whether the call set or removed the recommendation.
            If Not ReccomendDate Is Nothing Then
                BCCAS.Message.Information("УК успешно рекомендован к передаче в рамках 4512-У.", "")
            Else
                BCCAS.Message.Information("Информация о рекомендации к передаче в рамках 4512-У успешно удалена.", "")
            End If
            Return True
        End If

    End Function

    Private Sub btn4512Rec_Click(sender As Object, e As EventArgs) Handles btn4512Rec.Click
        ' The recommendation is set with the base date, not the clock date, along with the trimmed
        ' comment.
        If RecommendtoTransfer(_resident_id, _ps_id, gBaseDate, tbPRIM_REC_SEND.Text.Trim) Then
            ' The date is written before DailyTransferEnabled runs, so the clear button sees
            ' non-empty text and becomes enabled.
            tbD_REC_SEND.Text = Format(gBaseDate, "dd.MM.yyyy")
            DailyTransferEnabled()
        End If
    End Sub

#End Region

End Class

' Event handlers for an entry form keep the currency code and currency name combos in step, filter
' and format sum and date boxes, move focus on Enter, and enable, clear and relabel the
' additional-info fields. Which fields open depends on the currency, the direction kind, the
' service kind and the operation code. F402TunerFields is the central routine: it makes the
' service kind and the operation code exclusive, refills the direction list when the source
' switches, sets which fields are enabled, and passes the effective code to
' F402TunerDopInfoForKod, which sets the two PRIM labels and boxes. The currency handler repeats
' the bank-field rule from F402TunerFields, so both copies must change together. Shared state
' includes Prev_PR_USLUG, F402_VID_USLUG, savePARTNER_ID and the datasets behind the combos, whose
' row order is assumed to match the combo items.
Imports ELSANOR.Common
Imports BCCAS.Data
Imports System.Object
Imports VK.Common
Imports TT430.Dogovor
Imports TTSprav402RB
Imports TTKod402
Imports TT430ShowTabl.Dogovor

Partial Public Class FrmOplataD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Обработчик события SelectedIndexChanged для ComboBox cmbKOD_VAL
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbKOD_VAL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKOD_VAL.SelectedIndexChanged
        ' The name combo takes the code combo's index, and its own handler copies the index back.
        ' Because the index is already equal by then, the two handlers stop instead of looping.
        ' Both lists must be filled in the same order for a code to line up with its name.
        cmbNameKOD_VAL.SelectedIndex = cmbKOD_VAL.SelectedIndex
        ' Any code other than "643" clears and locks both bank fields and skips the direction
        ' checks below.
        If cmbKOD_VAL.Text.Trim <> "643" Then
            tbBIK_UPOLNOMB.Text = ""
            tbBIK_UPOLNOMB.Enabled = False
            tbPRIM_IN_PART_BANK_USLUG.Enabled = False
            tbPRIM_IN_PART_BANK_USLUG.Text = ""
            Exit Sub
        End If
        ' Same rule as the bank block in F402TunerFields, with the currency test already passed.
        ' Direction "2…" with a service kind enables both fields. Direction "3…" with an operation
        ' code enables only the BIC box and clears the note. Direction "3…" with only a service
        ' kind clears and locks both.
        If cmbVID_DIRECTION.Text.Trim.Length > 0 Then
            ' Only the first character of the direction text is compared, so a longer entry
            ' beginning with "1" qualifies. The length check above keeps Substring(0, 1) from
            ' failing on empty text.
            If (cmbVID_DIRECTION.Text.Trim.Substring(0, 1) = "1" Or cmbVID_DIRECTION.Text.Trim.Substring(0, 1) = "2") And
                cmbVID_USLUG.Text.Trim.Length > 0 Then
                tbBIK_UPOLNOMB.Enabled = True
                tbPRIM_IN_PART_BANK_USLUG.Enabled = True
            ElseIf cmbF402_KODOP.Text.Trim.Length > 0 And
                (cmbVID_DIRECTION.Text.Trim.Substring(0, 1) = "1" Or cmbVID_DIRECTION.Text.Trim.Substring(0, 1) = "2" Or cmbVID_DIRECTION.Text.Trim.Substring(0, 1) = "3" Or cmbVID_DIRECTION.Text.Trim.Substring(0, 1) = "4") Then
                tbBIK_UPOLNOMB.Enabled = True
                tbPRIM_IN_PART_BANK_USLUG.Enabled = False
                tbPRIM_IN_PART_BANK_USLUG.Text = ""
            Else
                tbBIK_UPOLNOMB.Text = ""
                tbBIK_UPOLNOMB.Enabled = False
                tbPRIM_IN_PART_BANK_USLUG.Enabled = False
                tbPRIM_IN_PART_BANK_USLUG.Text = ""
            End If
        Else
            tbBIK_UPOLNOMB.Text = ""
            tbBIK_UPOLNOMB.Enabled = False
            tbPRIM_IN_PART_BANK_USLUG.Enabled = False
            tbPRIM_IN_PART_BANK_USLUG.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Обработчик события TextChanged для ComboBox cmbKOD_VAL
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbKOD_VAL_TextChanged(sender As Object, e As EventArgs) Handles cmbKOD_VAL.TextChanged
        ' Copies the combo text into tbKOD_VAL on every change, including typed text that matches
        ' no item.
        tbKOD_VAL.Text = cmbKOD_VAL.Text
    End Sub

    ''' <summary>
    ''' Обработчик события Validated для ComboBox cmbKOD_VAL
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbKOD_VAL_Validated(sender As Object, e As EventArgs) Handles cmbKOD_VAL.Validated
        ' Empty text only resets the name combo. Otherwise FindStringExact returns -1 when nothing
        ' matches, so the combo loses its selection, an error is shown and focus goes back to the
        ' code combo.
        If cmbKOD_VAL.Text.Trim.Length <> 0 Then
            cmbKOD_VAL.SelectedIndex = cmbKOD_VAL.FindStringExact(cmbKOD_VAL.Text.Trim)
            If cmbKOD_VAL.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                cmbKOD_VAL.Focus()
                cmbNameKOD_VAL.SelectedIndex = -1
            End If
        Else
            cmbNameKOD_VAL.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Reverse half of the index synchronisation described for cmbKOD_VAL.
    ''' </summary>
    Private Sub cmbNameKOD_VAL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNameKOD_VAL.SelectedIndexChanged
        cmbKOD_VAL.SelectedIndex = cmbNameKOD_VAL.SelectedIndex
    End Sub

    Private Sub tbSUM_VAL_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUM_VAL.KeyDown
        ' On Enter the first-reference date is preferred. If it is disabled, the additional-info
        ' tab is opened and the first enabled of the advance and expected dates gets focus, with
        ' tbN_PS_OLD as a fallback whatever its state. The key is not marked handled here.
        If e.KeyCode = Keys.Enter Then
            If tbD_REFER_FIRST.Enabled Then
                tbD_REFER_FIRST.Focus()
            Else
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                If tbD_AVANS.Enabled Then
                    tbD_AVANS.Focus()
                ElseIf tbD_OZHID.Enabled Then
                    tbD_OZHID.Focus()
                Else
                    tbN_PS_OLD.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Событие LostFocus для числового поля суммы в валюте - форматирование
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tbSUM_VAL_LostFocus(sender As Object, e As EventArgs) Handles tbSUM_VAL.LostFocus
        ' Formatting waits until focus is lost, while TextChanged below only filters input.
        FormatInputSum(tbSUM_VAL, 16)
    End Sub

    ''' <summary>
    ''' Событие TextChanged для числового поля суммы в валюте - фильтрация ввода
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tbSUM_VAL_TextChanged(sender As Object, e As EventArgs) Handles tbSUM_VAL.TextChanged
        FiltrInputSum(tbSUM_VAL)
    End Sub

    ''' <summary>
    ''' Обработка пустой строки ПС
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Ответочка по задаче 15105</remarks>
    Private Sub cmbPS_TextChanged(sender As Object, e As EventArgs) Handles cmbPS.TextChanged
        'удаление контрагента очищаем все закладки
        If cmbPS.Text.Trim.Length = 0 Then
            ' Emptying the partner text clears the contract tabs and reloads the contract currency
            ' combos. The selection is reset only when VALWRead_For_2 returns 0, but the text of
            ' both combos is blanked either way.
            CLEAR_TAB_DOGOVOR()
            'по умолчанию валюта и код валюты
            cmbVALK.Items.Clear()
            cmbNameVALK.Items.Clear()
            If VALWRead_For_2(cmbVALK, cmbNameVALK) = 0 Then
                cmbVALK.SelectedIndex = -1
                cmbNameVALK.SelectedIndex = -1
            End If
            cmbVALK.Text = ""
            cmbNameVALK.Text = ""

            ' The operation-code tuning button stays disabled while no partner is entered.
            btnTuningKODOP.Enabled = False
        End If
        ' Runs on every text change, not only when the text is emptied. The mode is "ADD" only
        ' when _userOperation is Action.Insert; any other operation passes "EDIT".
        AutoFillFields(IIf(_userOperation = Action.Insert, "ADD", "EDIT"), "IN_PARTNER", blnTunerOplataDAutoFillInPartner)
    End Sub

    'при изменения доп инфо
    Private Sub cmbVID_USLUG_TextChanged(sender As Object, e As EventArgs) Handles cmbVID_USLUG.TextChanged
        'при изменении текста берем Index по наименованию
        Dim sName = cmbVID_USLUG.Text.Trim
        ' Finds the typed name among the items and takes the tooltip from the dataset row at the
        ' same position, so item order and row order must match. Text that matches no item clears
        ' the tooltip.
        If cmbVID_USLUG.Items.IndexOf(sName) >= 0 Then
            TTKod402.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(cmbVID_USLUG.Items.IndexOf(sName))("NAME_USLUG").ToString)
        Else
            TTKod402.SetToolTip(cmbVID_USLUG, "")
        End If
    End Sub


    '========================================================
    'ф-я   : Placement TextBox.tbD_REFER_FIRST
    'назнач: Обработка индекса - добавление к номеру разделителей
    'парам : 
    'возвр : 
    'прим. :
    '========================================================
    Private Sub tbD_REFER_FIRST_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REFER_FIRST.TextChanged
        ' Each change is passed through the date input filter. Full formatting happens on focus
        ' loss.
        FiltrInputDate(tbD_REFER_FIRST)
    End Sub


    '========================================================
    'ф-я   : Placement TextBox.tbD_REFER_FIRST
    'назнач: Событие начать следующее поле при нажатии Enter
    'парам : 
    'возвр : 
    'прим. :
    '========================================================
    Private Sub tbD_REFER_FIRST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REFER_FIRST.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled keeps Enter from reaching the control. Focus then moves
            ' forward through tab-stop controls, including nested ones, wrapping at the end.
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    '========================================================
    'ф-я   : Placement TextBox.tbD_REFER_FIRST
    'назнач: Потеря фокуса - форматирование и проверка на корректность
    'парам : 
    'возвр : 
    'прим. :
    '========================================================
    Private Sub tbD_REFER_FIRST_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REFER_FIRST.LostFocus
        ' The True flag is passed unchanged to the shared date formatter, as in tbD_REFER below.
        FormatInputDate(tbD_REFER_FIRST, True)
    End Sub


    '========================================================
    'ф-я   : Placement ComboBox.cmbVID_DIRECTION_FIRST
    'назнач: Событие начать следующее поле при нажатии Enter
    'парам : 
    'возвр : 
    'прим. :
    '========================================================
    Private Sub cmbVID_DIRECTION_FIRST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVID_DIRECTION_FIRST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    '========================================================
    'ф-я   : Placement TextBox.tbD_REFER
    'назнач: Потеря фокуса - форматирование и проверка на корректность
    'парам : 
    'возвр : 
    'прим. :
    '========================================================
    Private Sub tbD_REFER_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REFER.LostFocus
        ' The date is formatted first so that the comparison uses the normalised text.
        FormatInputDate(tbD_REFER, True)
        ' TunerFields138I runs only when the date differs from sD_REFER. sD_REFER is not updated
        ' here, so leaving the box again with the same changed date repeats the tuning.
        If sD_REFER <> tbD_REFER.Text.Trim Then
            'проверяем поля по введенной дате
            TunerFields138I()
        End If
    End Sub


    '========================================================
    'ф-я   : Placement ComboBox.cmbPS
    'назнач: Событие на получение фокуса - сохранить PARTNER_ID контрагента
    'парам : 
    'возвр : 
    'прим. : 
    '========================================================
    Private Sub cmbPS_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPS.GotFocus
        Dim nPos As Integer

        ' The partner ID is read from the DS_PS row at the combo's index only when an item is
        ' selected and the trimmed text is exactly 22 characters long. Any other state stores 0.
        nPos = cmbPS.SelectedIndex
        If nPos >= 0 And Len(cmbPS.Text.Trim) = 22 Then
            savePARTNER_ID = DS_PS.Tables(0).Rows(nPos)("PARTNER_ID")
        Else
            savePARTNER_ID = 0
        End If
    End Sub
    '========================================================
    'ф-я   : cmbVID_DIRECTION_SelectedIndexChanged
    'назнач: Изменение элемента в комбо 
    'парам : 
    'возвр : 
    'прим. : Задача 7459    
    '========================================================
    Private Sub cmbVID_DIRECTION_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_DIRECTION.SelectedIndexChanged
        'при изменении текста берем Index
        If cmbVID_DIRECTION.SelectedIndex > 0 Then
            ' The direction combo's first item has no dataset row, so item n maps to row n-1. For
            ' example, index 3 reads row 2, and index 0 or none gives an empty tooltip.
            TTKod402.SetToolTip(cmbVID_DIRECTION, DS_VID_DIRECTION.Tables(0).Rows(cmbVID_DIRECTION.SelectedIndex - 1)("NAME_DIRECTION").ToString)
        Else
            TTKod402.SetToolTip(cmbVID_DIRECTION, "")
        End If
        ' Called without a control name, so no branch of the Select Case matches and the direction
        ' list is not refilled. Only the enabled states and labels are recomputed.
        F402TunerFields()
    End Sub
    Private Sub cmbVID_USLUG_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.SelectedIndexChanged
        'при изменении текста берем Index
        If cmbVID_USLUG.SelectedIndex >= 0 Then
            ' Unlike the direction combo, the service-kind items map one-to-one onto dataset rows,
            ' with no offset.
            TTKod402.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(cmbVID_USLUG.SelectedIndex)("NAME_USLUG").ToString)
        Else
            TTKod402.SetToolTip(cmbVID_USLUG, "")
        End If
        ' sender.Name is late-bound and passes "cmbVID_USLUG", which triggers the service-kind
        ' branch of F402TunerFields.
        F402TunerFields(sender.Name)
        ' F402_VID_USLUG remembers the last service kind. The PRIM fields are cleared only on a
        ' real change, so selecting the same value again keeps what was entered.
        If F402_VID_USLUG <> cmbVID_USLUG.Text.Trim Then
            F402_VID_USLUG = cmbVID_USLUG.Text.Trim
            F402ClearPrim()
        End If
    End Sub
    '--------------------------------------------------------
    Private Sub F402ClearPrim()
        ' Clears the note boxes, both counterpart code/name combo pairs and the debtor INN.
        ' Enabled states are left to F402TunerFields.
        tbPRIM1.Text = ""
        tbPRIM2.Text = ""
        tbPRIM_USL.Text = ""
        cmbPRIM_KODS.Text = ""
        cmbPRIM_NAMES.SelectedIndex = -1
        cmbPRIM_KODS_DOLG.Text = ""
        cmbPRIM_NAMES_DOLG.SelectedIndex = -1
        tbPRIM_INN_DOLG.Text = ""
    End Sub
    '========================================================
    'ф-я   : TunerFields
    'назнач: Активация полей
    'парам : 
    'возвр : 
    'прим. : // Задача 7459        
    '========================================================
    Private Sub F402TunerFields(Optional sName As String = "")
        ' sRez stays empty unless the named combo actually holds text, so an empty selection
        ' neither clears the other combo nor refills the direction list.
        Dim sRez = ""
        ' Service kind and operation code exclude each other: filling one blanks the other and
        ' sets the wording of lbPRIM402.
        Select Case sName
            Case "cmbVID_USLUG"
                If cmbVID_USLUG.Text.Trim.Length > 0 Then
                    cmbF402_KODOP.Text = ""
                    lbPRIM402.Text = "Назначение платежа при превышении порога значения"
                    sRez = sName
                End If
            Case "cmbF402_KODOP"
                If cmbF402_KODOP.Text.Trim.Length > 0 Then
                    cmbVID_USLUG.Text = ""
                    lbPRIM402.Text = "Краткое наименование товара при превышении порога значения"
                    sRez = sName
                End If
        End Select
        ' Prev_PR_USLUG makes the direction list reload only when the source switches between
        ' service kind ("1") and operation code ("2"). Choosing a second service kind after a
        ' first one does not reload it.
        If sRez.Trim.Length > 0 And sRez <> Prev_PR_USLUG Then
            Prev_PR_USLUG = sRez
            ReFillVID_DIRECTION(IIf(sRez = "cmbVID_USLUG", "1", "2"))
        End If
        '=================================================        
        'Активация полей
        'Задача 7459        
        'Не заполняется поля ПАРТН_ИНН_ПЛАТ группы полей "Реквизиты контрагента - банка, через которого 
        'обслуживается плательщик" в ДС "нет сведений"  IN_PARTNER_INN
        If cmbF402_KODOP.Text.Trim.Length > 0 And (cmbVID_DIRECTION.Text.Trim = "1" Or cmbVID_DIRECTION.Text.Trim = "2") Then
            ' This test compares the whole direction text with "1" or "2", unlike the
            ' first-character tests below. An entry such as "1 …" therefore leaves the counterpart
            ' combos locked.
            cmbPRIM_KODS.Enabled = True
            cmbPRIM_NAMES.Enabled = True
        Else
            cmbPRIM_KODS.Enabled = False
            cmbPRIM_NAMES.Enabled = False
        End If

        ' Same rule as in the cmbKOD_VAL handler, with the "643" currency test folded into each
        ' branch instead of an early exit.
        If (cmbVID_DIRECTION.Text.Trim.Length > 0) Then
            If (cmbVID_DIRECTION.Text.Trim.Substring(0, 1) = "1" Or cmbVID_DIRECTION.Text.Trim.Substring(0, 1) = "2") And
                cmbKOD_VAL.Text.Trim = "643" And cmbVID_USLUG.Text.Trim.Length > 0 Then
                tbBIK_UPOLNOMB.Enabled = True
                tbPRIM_IN_PART_BANK_USLUG.Enabled = True
            ElseIf (cmbKOD_VAL.Text.Trim = "643") And cmbF402_KODOP.Text.Trim.Length > 0 And
                (cmbVID_DIRECTION.Text.Trim.Substring(0, 1) = "1" Or cmbVID_DIRECTION.Text.Trim.Substring(0, 1) = "2" Or cmbVID_DIRECTION.Text.Trim.Substring(0, 1) = "3" Or cmbVID_DIRECTION.Text.Trim.Substring(0, 1) = "4") Then
                tbBIK_UPOLNOMB.Enabled = True
                tbPRIM_IN_PART_BANK_USLUG.Enabled = False
                tbPRIM_IN_PART_BANK_USLUG.Text = ""
            Else
                tbBIK_UPOLNOMB.Text = ""
                tbBIK_UPOLNOMB.Enabled = False

                tbPRIM_IN_PART_BANK_USLUG.Enabled = False
                tbPRIM_IN_PART_BANK_USLUG.Text = ""
            End If
        Else
            tbBIK_UPOLNOMB.Text = ""
            tbBIK_UPOLNOMB.Enabled = False

            tbPRIM_IN_PART_BANK_USLUG.Enabled = False
            tbPRIM_IN_PART_BANK_USLUG.Text = ""
        End If
        '2017-03-01 Задача 12759
        If IsVID_USLUG_USTUPKA_N() Then
            ' The debtor group opens its code/name combos when IsVID_USLUG_USTUPKA_N holds, or
            ' else the INN box when IsVID_USLUG_USTUPKA_R holds. Otherwise all three are locked.
            ' The N check is made first.
            cmbPRIM_KODS_DOLG.Enabled = True
            cmbPRIM_NAMES_DOLG.Enabled = True
            tbPRIM_INN_DOLG.Enabled = False
        ElseIf IsVID_USLUG_USTUPKA_R() Then
            cmbPRIM_KODS_DOLG.Enabled = False
            cmbPRIM_NAMES_DOLG.Enabled = False
            tbPRIM_INN_DOLG.Enabled = True
        Else
            cmbPRIM_KODS_DOLG.Enabled = False
            cmbPRIM_NAMES_DOLG.Enabled = False
            tbPRIM_INN_DOLG.Enabled = False
        End If

        ' The fill button follows Exist402. After this, the service kind is passed on if present,
        ' otherwise the operation code, so an empty pair reaches the empty-string case below.
        If Exist402() Then btnFillFromTabOPLATA.Enabled = True Else btnFillFromTabOPLATA.Enabled = False
        'если тип услуги не определен то отображаем код операции
        F402TunerDopInfoForKod(IIf(cmbVID_USLUG.Text.Trim.Length > 0, cmbVID_USLUG.Text.Trim, cmbF402_KODOP.Text.Trim))
    End Sub
    '========================================================
    'ф-я   : F402TunerDopInfoForKod
    'назнач: Активация полей доп инфо в  зывисимости от кода операции
    'парам : 
    'возвр : 
    'прим. : // Задача 7459    
    '========================================================
    Private Sub F402TunerDopInfoForKod(ByVal sKOD As String)
        ' tbPRIM_USL follows the same Exist402 result as the fill button.
        If Exist402() Then tbPRIM_USL.Enabled = True Else tbPRIM_USL.Enabled = False
        ' Each case sets both labels and the enabled state of both PRIM boxes. lbPRIM402 is set
        ' only by some cases; the rest keep the wording chosen in F402TunerFields.
        Select Case sKOD
            Case "51", "51a"
                lbF402_DOP_INFO_1.Text = "Наименование строительного объекта (строительной площадки)"
                lbF402_DOP_INFO_2.Text = "Место нахождения строительного объекта (строительной площадки)"
                tbPRIM1.Enabled = True
                tbPRIM2.Enabled = True
            Case "СТР"
                lbF402_DOP_INFO_1.Text = "Наименование строительного объекта (строительной площадки)"
                lbF402_DOP_INFO_2.Text = "Место нахождения строительного объекта (строительной площадки)"
                lbPRIM402.Text = "Краткое наименование товара при превышении порога значения"
                tbPRIM1.Enabled = True
                tbPRIM2.Enabled = True
            Case "7112", "7123", "7212", "7222", "732", "700a"
                lbF402_DOP_INFO_1.Text = "Пункт отправления груза"
                lbF402_DOP_INFO_2.Text = "Пункт назначения груза"
                tbPRIM1.Enabled = True
                tbPRIM2.Enabled = True
            Case "82"
                lbF402_DOP_INFO_1.Text = "Место нахождения арендуемого объекта"
                lbF402_DOP_INFO_2.Text = "Примечание"
                tbPRIM1.Enabled = True
                tbPRIM2.Enabled = False
            Case "ПРЧ"
                lbF402_DOP_INFO_1.Text = "Цель покупки (продажи) товара"
                lbF402_DOP_INFO_2.Text = "Примечание"
                tbPRIM1.Enabled = True
                tbPRIM2.Enabled = False
            Case "БНК", "ИНВ", "МВС", "ППП", "ППР", "ПРБ", "РМТ"
                lbPRIM402.Text = "Краткое наименование товара при превышении порога значения"
                lbF402_DOP_INFO_1.Text = "Примечание"
                lbF402_DOP_INFO_2.Text = "Примечание"
                tbPRIM1.Enabled = False
                tbPRIM2.Enabled = False
            Case "УР_Тв", "УР_Ус", "УР_Кр", "УР_Цб", "УР_Пр", "УН_Тв", "УН_Ус", "УН_Кр", "УН_Цб", "УН_Пр", "УР_Дг", "УН_Дг"
                ' The label is reset before the suffixes are appended, so repeated calls do not
                ' pile them up.
                lbF402_DOP_INFO_1.Text = "Краткое наименование предмета договора"
                ' For the four codes checked here, the reference date is the tbD_VAL text, or
                ' gBaseDate when that box is empty. Both suffixes can apply at once; for example,
                ' "УН_Дг" with a date past both thresholds gets both appended in order.
                If (sKOD = "УР_Дг" Or sKOD = "УН_Дг" Or sKOD = "УР_Кр" Or sKOD = "УН_Кр") And D_VALIs181I(IIf(tbD_VAL.Text.Trim.Length > 0, tbD_VAL.Text.Trim, Format(gBaseDate, "dd.MM.yyyy"))) Then
                    lbF402_DOP_INFO_1.Text += ", номер и дата"
                End If
                If (sKOD = "УР_Дг" Or sKOD = "УН_Дг" Or sKOD = "УР_Кр" Or sKOD = "УН_Кр") And D_VALIs181I_5986U(IIf(tbD_VAL.Text.Trim.Length > 0, tbD_VAL.Text.Trim, Format(gBaseDate, "dd.MM.yyyy"))) Then
                    lbF402_DOP_INFO_1.Text += ", номер УК (при наличии)"
                End If
                lbF402_DOP_INFO_2.Text = "Краткое наименование должника (кредитора)"
                ' tbPRIM1 is always open for the "Пр" and "Дг" codes, open for the "Кр" codes only
                ' when D_VALIs181I passes, and closed for the rest. tbPRIM2 is open for the whole
                ' group.
                If (sKOD = "УР_Пр" Or sKOD = "УН_Пр" Or sKOD = "УР_Дг" Or sKOD = "УН_Дг") Then
                    tbPRIM1.Enabled = True
                ElseIf (sKOD = "УР_Кр" Or sKOD = "УН_Кр") And D_VALIs181I(IIf(tbD_VAL.Text.Trim.Length > 0, tbD_VAL.Text.Trim, Format(gBaseDate, "dd.MM.yyyy"))) Then
                    tbPRIM1.Enabled = True
                Else
                    tbPRIM1.Enabled = False
                End If
                tbPRIM2.Enabled = True
            ' An empty code also resets lbPRIM402, while Case Else leaves it as it was.
            Case ""
                tbPRIM1.Enabled = False
                tbPRIM2.Enabled = False
                lbF402_DOP_INFO_1.Text = "Примечание"
                lbF402_DOP_INFO_2.Text = "Примечание"
                lbPRIM402.Text = "Примечание"
            Case Else
                tbPRIM1.Enabled = False
                tbPRIM2.Enabled = False
                lbF402_DOP_INFO_1.Text = "Примечание"
                lbF402_DOP_INFO_2.Text = "Примечание"
        End Select
    End Sub
    Private Function D_VALIs181I(ByVal sD_Val As String) As Boolean
        ' Returns True on or after a fixed threshold date, comparing both dates through
        ' FormatDateForEqual.
        If FormatDateForEqual(sD_Val) >= FormatDateForEqual("01.03.2018") Then
            D_VALIs181I = True
        Else
            D_VALIs181I = False
        End If

    End Function
    Private Function D_VALIs181I_5986U(ByVal sD_Val As String) As Boolean
        ' Same comparison against a second, later fixed threshold. It controls only the extra
        ' label suffix.
        If FormatDateForEqual(sD_Val) >= FormatDateForEqual("01.01.2023") Then
            D_VALIs181I_5986U = True
        Else
            D_VALIs181I_5986U = False
        End If

    End Function

    Private Sub tbBIK_UPOLNOMB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbBIK_UPOLNOMB.KeyDown
        ' Same Enter handling as the date box: the key is consumed and focus moves to the next
        ' tab-stop control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

End Class

' Validates and drives keyboard entry for a counterparty edit form. Check walks the fields in a
' fixed order and stops at the first problem: it beeps, shows a message, switches to the tab that
' holds the field, focuses it and returns False. A few findings are only warnings that the user
' may accept with OK. The extra-tab fields are checked only while chkInclude321P is ticked, and
' the CheckDouble duplicate test runs last for every entry. KeyDown handlers turn Enter into a
' move to the next control, while KeyPress handlers swallow the Enter character; tbMC_03 and
' lbForFocus2 share RCFortbDATE_CERTIF to wrap around to the start. The combo handlers resolve
' typed codes against their lists, keep the two country combos in step by index, and show tooltips
' taken from dataset rows at the matching index.
Imports BCCAS.Message

Partial Public Class FrmIn_PartnerD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every check passes or each warning is accepted with OK. Every Exit
    ''' Function leaves the implicit return value at its default False, so a failure needs no
    ''' assignment. Only the first failing check is reported, so reordering the checks changes which
    ''' field the user is sent to.
    ''' </summary>
    Private Function Check() As Boolean
        'Проверки входных данных формы
        Dim RCCheck As Boolean = False

        ' Len(Trim(...)) treats a name made only of spaces as missing; the two country combos
        ' below use the same emptiness test.
        If Len(Trim(TxtName.Text)) = 0 Then
            'Отсутствует наименование Контрагента
            Beep()
            MsgBox("Отсутствует наименование Контрагента.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            TabIn_Partner.SelectedTab = TabOsnRekv
            TxtName.Focus()
            Exit Function
        End If
        If Len(Trim(CmbNameCountry.Text)) = 0 Then
            'Отсутствует наименование страны
            Beep()
            MsgBox("Отсутствует наименование страны.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            TabIn_Partner.SelectedTab = TabOsnRekv
            CmbNameCountry.Focus()
            Exit Function
        End If
        ' Only emptiness is tested here; a typed code that matches no list item still passes this
        ' check.
        If Len(Trim(CmbCountry.Text)) = 0 Then
            'Неверный код страны
            Beep()
            MsgBox("Неверный код страны.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            TabIn_Partner.SelectedTab = TabOsnRekv
            CmbCountry.Focus()
            Exit Function
        End If
        ' This is a warning, not an error: MsgBox returns 1 for OK, which lets the remaining
        ' checks run. Cancel, or closing the box, returns the user to the code.
        If CmbCountry.Text.Trim = "643" Then
            'Указана страна нерезидента "Российская Федерация"
            Beep()
            If MsgBox("Указана страна нерезидента ""643 - Российская Федерация""" & vbCrLf & vbCrLf & "Продолжить выполнение операции?", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") <> 1 Then
                TabIn_Partner.SelectedTab = TabOsnRekv
                CmbCountry.Focus()
                Exit Function
            End If
        End If

        ' An empty INN is allowed. A filled one must trim to exactly 10 or 12 characters, so 11
        ' fails and 10 passes; the character content is left to the FiltrInputNumber call in
        ' tbINN_TextChanged.
        If tbINN.Text.Trim.Length > 0 Then
            If tbINN.Text.Trim.Length <> 10 And tbINN.Text.Trim.Length <> 12 Then
                'ИНН указан не полностью
                Beep()
                MsgBox("ИНН указан не полностью." & vbCrLf & "ИНН должен быть 10 или 12 символов.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabIn_Partner.SelectedTab = TabOsnRekv
                tbINN.Focus()
                Exit Function
            End If
        End If

        ' Same optional-but-exact rule as the INN: blank passes, otherwise the trimmed value must
        ' be exactly 5 characters long.
        If tbKIO.Text.Trim.Length > 0 Then
            If tbKIO.Text.Trim.Length <> 5 Then
                ' "КИО указан не полностью. КИО должен быть 5 символов."
                Beep()
                MsgBox("КИО указан не полностью." & vbCrLf & "КИО должен быть 5 символов.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabIn_Partner.SelectedTab = TabOsnRekv
                tbKIO.Focus()
                Exit Function
            End If
        End If

        ' Today is formatted as dd.MM.yyyy so that both sides pass through FormatDateForEqual the
        ' same way before the > comparison, which means the field text is expected in that form.
        If TxtDGR.Text.Trim.Length > 0 Then
            'Дата гос. регистрации
            If FormatDateForEqual(TxtDGR.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                'Дата гос. регистрации д.б. не больше текущей даты.
                Beep()
                MsgBox("Дата гос. регистрации д.б. не больше текущей даты.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabIn_Partner.SelectedTab = TabOsnRekv
                TxtDGR.Focus()
                Exit Function
            End If
        End If

        ' Everything up to the matching End If runs only with the checkbox ticked; with it
        ' cleared, none of these fields are required.
        If chkInclude321P.Checked = True Then
            '322-П. Вкладка "Доп. реквизиты для 321-П"
            If cmbOKATO.Text.Trim.Length = 0 Then
                'Отсутствует код ОКАТО
                Beep()
                MsgBox("Отсутствует код ОКАТО.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabIn_Partner.SelectedTab = TabOsnRekv
                cmbOKATO.Focus()
                Exit Function
            End If

            ' This shows the same message text as the OKATO check above, but it selects the extra
            ' tab and focuses the legal-address combo, which tells the user which box is meant.
            If cmbOKATO_LOC.Text.Trim.Length = 0 Then
                'Отсутствует код ОКАТО юридического адреса
                Beep()
                MsgBox("Отсутствует код ОКАТО.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabIn_Partner.SelectedTab = TabDopRekv321P
                cmbOKATO_LOC.Focus()
                Exit Function
            End If

            '322-П. Группа "Паспортные данные"
            If cmbKD0.Enabled = True And cmbKD0.Text.Trim.Length = 0 Then
                'Отсутствует код Документа удостоверенья личности
                Beep()
                MsgBox("Отсутствует код Документа, удостоверяющего личность физического лица,  индивидульного предпринимателя.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabIn_Partner.SelectedTab = TabDopRekv321P
                cmbKD0.Focus()
                Exit Function
            End If

            If tbVD01.Enabled = True And tbVD01.Text.Trim.Length = 0 Then
                'Отсутствует номер Документа удостоверенья личности
                Beep()
                MsgBox("Отсутствует номер документа, удостоверяющего личность физического лица,  индивидульного предпринимателя.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabIn_Partner.SelectedTab = TabDopRekv321P
                tbVD01.Focus()
                Exit Function
            End If

            ' Trim strips the outer spaces first, so only spaces inside the number trigger this
            ' check: " 123456 " passes and "12 3456" fails.
            If tbVD01.Enabled = True And tbVD01.Text.Trim.Length > 0 And tbVD01.Text.Trim.IndexOf(" ") >= 0 Then
                'При заполнении номера документа пробелы не допускаются
                Beep()
                MsgBox("При заполнении номера документа пробелы не допускаются.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabIn_Partner.SelectedTab = TabDopRekv321P
                tbVD01.Focus()
                Exit Function
            End If

            If tbVD02.Enabled = True And tbVD02.Text.Trim.Length = 0 Then
                'Отсутствует наименование органа, выдавшего документ и код подразделения 
                Beep()
                MsgBox("Отсутствует наименование органа, выдавшего документ и код подразделения.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabIn_Partner.SelectedTab = TabDopRekv321P
                tbVD02.Focus()
                Exit Function
            End If

            If tbVD03.Enabled = True And tbVD03.Text.Trim.Length = 0 Then
                'Отсутствует дата выдачи документа
                Beep()
                MsgBox("Отсутствует дата выдачи документа.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabIn_Partner.SelectedTab = TabDopRekv321P
                tbVD03.Focus()
                Exit Function
            End If

            If cmbVD04.Enabled = True And cmbVD04.Text.Trim.Length = 0 Then
                'Отсутствует код документа, подтверждающего право на пребывание в РФ
                Beep()
                MsgBox("Отсутствует код документа, подтверждающего право на пребывание (проживание) в РФ.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabIn_Partner.SelectedTab = TabDopRekv321P
                cmbVD04.Focus()
                Exit Function
            End If

            ' tbVD05 is optional, but when it is filled it follows the same inner-space rule as
            ' tbVD01.
            If tbVD05.Enabled = True And tbVD05.Text.Trim.Length > 0 Then
                If tbVD05.Text.Trim.IndexOf(" ") >= 0 Then
                    'При заполнении серии и номера документа пробелы не допускаются
                    Beep()
                    MsgBox("При заполнении серии и номера документа пробелы не допускаются.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                    TabIn_Partner.SelectedTab = TabDopRekv321P
                    tbVD05.Focus()
                    Exit Function
                End If
            End If

            ' The period is compared only when both ends are filled, so either end alone passes. A
            ' start later than the end, compared through FormatDateForEqual, fails, and focus goes
            ' to the start date.
            If tbVD06.Text.Trim.Length > 0 And tbVD07.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbVD06.Text.Trim) > FormatDateForEqual(tbVD07.Text.Trim) Then
                    'Некорректный временной период
                    Beep()
                    MsgBox("Некорректный временной период.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                    TabIn_Partner.SelectedTab = TabDopRekv321P
                    tbVD06.Focus()
                    Exit Function
                End If
            End If

            '322-П. Группа "Миграционная карта"
            If tbMC_01.Text.Trim.Length > 0 Then
                ' When a card number is present, both dates are required and the start must not be
                ' later than the end. The Else branch rejects any date entered without a number,
                ' so the three fields are all-or-nothing: a number with both dates, or nothing at
                ' all.
                If tbMC_02.Text.Trim.Length = 0 Or tbMC_03.Text.Trim.Length = 0 Then
                    'Не указан срок действия права на пребывание в соответствии с миграционной картой
                    Beep()
                    MsgBox("Не указан срок действия права на пребывание в соответствии с миграционной картой.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                    TabIn_Partner.SelectedTab = TabDopRekv321P
                    tbMC_02.Focus()
                    Exit Function
                End If
                If FormatDateForEqual(tbMC_02.Text.Trim) > FormatDateForEqual(tbMC_03.Text.Trim) Then
                    'Некорректный временной период
                    Beep()
                    MsgBox("Некорректный временной период.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                    TabIn_Partner.SelectedTab = TabDopRekv321P
                    tbMC_02.Focus()
                    Exit Function
                End If
            Else
                ' Example: with only tbMC_02 filled and tbMC_01 and tbMC_03 empty, this branch
                ' reports the missing card number.
                If tbMC_02.Text.Trim.Length > 0 Or tbMC_03.Text.Trim.Length > 0 Then
                    'Не указан номер мигр. карты
                    Beep()
                    MsgBox("Отсутствует номер миграционной карты.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                    TabIn_Partner.SelectedTab = TabDopRekv321P
                    ' Focus goes to the field that points at the problem. Whichever date is
                    ' filled, the missing number is focused.
                    If tbMC_02.Text.Trim.Length > 0 Then
                        tbMC_01.Focus()
                    Else
                        tbMC_01.Focus()
                    End If
                    Exit Function
                End If
            End If

            ' Birth date and birth place, like the passport fields, are required only while their
            ' boxes are Enabled.
            If tbGR0.Enabled = True And tbGR0.Text.Trim.Length = 0 Then
                'Отсутствует дата рождения
                Beep()
                MsgBox("Отсутствует дата рождения.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabIn_Partner.SelectedTab = TabDopRekv321P
                tbGR0.Focus()
                Exit Function
            End If

            If tbBP_0.Enabled = True And tbBP_0.Text.Trim.Length = 0 Then
                'Отсутствует место рождения
                Beep()
                MsgBox("Отсутствует место рождения.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabIn_Partner.SelectedTab = TabDopRekv321P
                tbBP_0.Focus()
                Exit Function
            End If

            '322-П. Реквизиты Партнера
            If TxtOGRNIP.Text.Trim.Length = 0 Then
                'Отсутствует ОГРН/ОГРНИП
                Beep()
                ' A missing registration number is only a warning: OK continues with the checks,
                ' while Cancel returns the user to TxtOGRNIP on the main tab.
                If MsgBox("Отсутствует ОГРН/ОГРНИП/Рег.номер" & vbCrLf & vbCrLf & "Продолжить выполнение операции?", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") <> 1 Then
                    TabIn_Partner.SelectedTab = TabOsnRekv
                    TxtOGRNIP.Focus()
                    Exit Function
                End If
            End If

            ' Both sides go through ToUpper, so the legal-entity type text matches in any letter
            ' case. For any other type, an empty registration date raises no warning here.
            If tbTypeInPartner.Text.Trim.ToUpper = "Юридическое лицо".ToUpper And TxtDGR.Text.Trim.Length = 0 Then
                'Отсутствует Дата гос.регистрации (дата выдачи свидетельства об аккредитации)
                Beep()
                If MsgBox("Отсутствует Дата гос.регистрации (дата выдачи свидетельства об аккредитации)." & vbCrLf & vbCrLf & "Продолжить выполнение операции?", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") <> 1 Then
                    TabIn_Partner.SelectedTab = TabOsnRekv
                    TxtDGR.Focus()
                    Exit Function
                End If
            End If
        End If

        ' Runs for every entry whether or not the extra tab is in use. A non-empty result from
        ' CheckDouble is treated as a duplicate notice and passed to Question; answering No aborts
        ' the save and focuses the name.
        Dim stDoublePartner As String = CheckDouble()
        If stDoublePartner.Length > 0 Then
            If Question(stDoublePartner, "Продолжить выполнение операции?", Me.Text, True) = DialogResult.No Then
                TxtName.Focus()
                Exit Function
            End If
        End If

        ' Reached only after every check has passed and every warning has been accepted.
        RCCheck = True
        Return RCCheck
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter in the name field jumps straight to the country code combo instead of following the
    ''' tab order.
    ''' </summary>
    Private Sub TxtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtName.KeyDown
        If e.KeyCode = Keys.Enter Then
            CmbCountry.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the selection on focus stops the next keystroke from replacing the whole name.
    ''' </summary>
    Private Sub TxtName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtName.GotFocus
        TxtName.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Copies the name selection onto the code combo by position, so both lists must hold the same
    ''' countries in the same order; CmbCountry_SelectedIndexChanged does the reverse.
    ''' </summary>
    Private Sub СmbNameCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameCountry.SelectedIndexChanged
        CmbCountry.SelectedIndex = CmbNameCountry.SelectedIndex
    End Sub

    Private Sub CmbNameCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCountry.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtRegion.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The SelectNextControl arguments mean forward, tab stops only, nested children included, and
    ''' wrap at the end. Setting e.Handled stops Enter from further processing, and the KeyDown
    ''' handlers below follow the same pattern.
    ''' </summary>
    Private Sub CmbCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCountry.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub CmbCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectedIndexChanged
        CmbNameCountry.SelectedIndex = CmbCountry.SelectedIndex
    End Sub

    ''' <summary>
    ''' Resolves a code typed without picking from the list. FindStringExact matches the whole text
    ''' ignoring case, searching after index 0 and wrapping around. When nothing matches it returns
    ''' -1, which clears the country-name selection.
    ''' </summary>
    Private Sub CmbCountry_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCountry.LostFocus
        CmbNameCountry.SelectedIndex = CmbCountry.FindStringExact(CmbCountry.Text, 0)
    End Sub

    ''' <summary>
    ''' Enter is acted on in KeyDown; marking its KeyPress as handled stops the character itself
    ''' from being processed further. The two combo handlers below do the same.
    ''' </summary>
    Private Sub FrmIn_PartnerD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
    End Sub

    Private Sub CmbNameCountry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbNameCountry.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
    End Sub

    Private Sub CmbCountry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbCountry.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
    End Sub

    Private Sub tbINN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbINN.GotFocus
        'Курсор всегда на первую позицию
        tbINN.SelectionLength = 0
    End Sub

    Private Sub tbINN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbINN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change, so pasted text also goes through FiltrInputNumber.
    ''' </summary>
    Private Sub tbINN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        FiltrInputNumber(tbINN)
    End Sub


    Private Sub chkInclude321P_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkInclude321P.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODCN0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODCN0.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbOKATO_321P_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbOKATO_LOC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbRegion_R0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbRegion_R0.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbPunkt_G0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPunkt_G0.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbStreet_U0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbStreet_U0.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbHouse_D0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbHouse_D0.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbKorpus_K0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKorpus_K0.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' From the last address field, Enter continues into the document group when that group is
    ''' enabled. Otherwise it wraps to the name on the main tab, so Enter cycles through the whole
    ''' form.
    ''' </summary>
    Private Sub tbOffice_O0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbOffice_O0.KeyDown
        If e.KeyCode = Keys.Enter Then
            If grbCertif321P.Enabled = True Then
                e.Handled = True
                SelectNextControl(CType(sender, Control), True, True, True, True)
            Else
                TabIn_Partner.SelectedTab = TabOsnRekv
                TxtName.Focus()
            End If
        End If
    End Sub


    Private Sub cmbKOD_CERTIF_KD0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKD0.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbSD0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSD0.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbVD01_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbVD01.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbVD02_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbVD02.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbVD03_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbVD03.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbGR0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbGR0.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbBP_0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbBP_0.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbVD04_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVD04.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbVD05_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbVD05.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbVD06_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbVD06.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbVD07_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbVD07.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbMC_01_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbMC_01.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbMC_02_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbMC_02.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Rather than moving on, focus is parked on lbForFocus2, whose GotFocus handler picks the
    ''' destination from the result of validating tbMC_03.
    ''' </summary>
    Private Sub tbMC_03_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbMC_03.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            lbForFocus2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reads RCFortbDATE_CERTIF, which tbMC_03_LostFocus sets as focus leaves the date box. A valid
    ''' date wraps to the name on the main tab, and an invalid one sends the user back to tbMC_03.
    ''' If focus reaches lbForFocus2 any other way, the flag from the last tbMC_03 check is used.
    ''' </summary>
    Private Sub lbForFocus2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbForFocus2.GotFocus
        If RCFortbDATE_CERTIF Then
            TabIn_Partner.SelectedTab = TabOsnRekv
            TxtName.Focus()
        Else
            TabIn_Partner.SelectedTab = TabDopRekv321P
            tbMC_03.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Stores the FormatInputDateForTab result for lbForFocus2_GotFocus. On False, the user is held
    ''' in tbMC_03 on the extra tab.
    ''' </summary>
    Private Sub tbMC_03_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMC_03.LostFocus
        RCFortbDATE_CERTIF = FormatInputDateForTab(tbMC_03)
        If RCFortbDATE_CERTIF = False Then
            TabIn_Partner.SelectedTab = TabDopRekv321P
            tbMC_03.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Empty text is allowed. Otherwise the country code must equal a list item as a whole, with
    ''' case ignored by FindStringExact; on no match SelectedIndex becomes -1, and focus returns to
    ''' the combo after the message.
    ''' </summary>
    Private Sub cmbKODCN0_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cmbKODCN0.Validated
        If cmbKODCN0.Text.Trim.Length > 0 Then
            cmbKODCN0.SelectedIndex = cmbKODCN0.FindStringExact(cmbKODCN0.Text.Trim)
            If cmbKODCN0.SelectedIndex < 0 Then
                MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                TabIn_Partner.SelectedTab = TabDopRekv321P
                cmbKODCN0.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the country code, OKATO uses FindString, which is a prefix match: the first item that
    ''' begins with the typed text is selected, so a partial code is accepted and replaced by that
    ''' item.
    ''' </summary>
    Private Sub cmbOKATO_321P_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOKATO_LOC.Validated
        If cmbOKATO_LOC.Text.Trim.Length > 0 Then
            cmbOKATO_LOC.SelectedIndex = cmbOKATO_LOC.FindString(cmbOKATO_LOC.Text.Trim)
            If cmbOKATO_LOC.SelectedIndex < 0 Then
                MsgError("Код ОКАТО отсутствует в справочнике.", "Сообщение")
                TabIn_Partner.SelectedTab = TabDopRekv321P
                cmbOKATO_LOC.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects by prefix on leaving, so the tooltip and later checks see a list item; misses are
    ''' reported by the Validated handler, not here.
    ''' </summary>
    Private Sub cmbKOD_CERTIF_KD0_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKD0.LostFocus
        If cmbKD0.Text.Trim.Length > 0 Then
            cmbKD0.SelectedIndex = cmbKD0.FindString(cmbKD0.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Items.IndexOf looks for an item equal to the trimmed text, and that same index is used as a
    ''' row in table 0 of DS_CERTIF_DOC_321P_ALL. The combo items must therefore be in the same
    ''' order as the rows; no match clears the tooltip.
    ''' </summary>
    Private Sub cmbKOD_CERTIF_KD0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKD0.TextChanged
        Dim strKOD_CERTIF As String = cmbKD0.Text.Trim
        If cmbKD0.Items.IndexOf(strKOD_CERTIF) >= 0 Then
            TTKodCertif.SetToolTip(CType(cmbKD0, Control), DS_CERTIF_DOC_321P_ALL.Tables(0).Rows(cmbKD0.Items.IndexOf(strKOD_CERTIF))("NAME").ToString)
        Else
            TTKodCertif.SetToolTip(CType(cmbKD0, Control), "")
        End If
    End Sub

    ''' <summary>
    ''' Uses the same prefix lookup as on LostFocus. CheckEnabledgbAdrPlaceLoc runs after every
    ''' validation, even for empty or unknown codes, so it always sees the final state of cmbKD0.
    ''' </summary>
    Private Sub cmbKOD_CERTIF_KD0_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cmbKD0.Validated
        If cmbKD0.Text.Trim.Length > 0 Then
            cmbKD0.SelectedIndex = cmbKD0.FindString(cmbKD0.Text.Trim)
            If cmbKD0.SelectedIndex < 0 Then
                MsgError("Код вида документа отсутствует в справочнике.", "Сообщение")
                TabIn_Partner.SelectedTab = TabDopRekv321P
                cmbKD0.Focus()
            End If
        End If
        CheckEnabledgbAdrPlaceLoc()
    End Sub

    ''' <summary>
    ''' The date boxes pair FiltrInputDate on each change with FormatInputDate(…, True) on
    ''' LostFocus; tbGR0, tbVD06 and tbVD07 are wired the same way.
    ''' </summary>
    Private Sub tbVD03_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbVD03.TextChanged
        FiltrInputDate(tbVD03)
    End Sub

    Private Sub tbVD03_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbVD03.LostFocus
        FormatInputDate(tbVD03, True)
    End Sub

    Private Sub tbGR0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbGR0.TextChanged
        FiltrInputDate(tbGR0)
    End Sub

    Private Sub tbGR0_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbGR0.LostFocus
        FormatInputDate(tbGR0, True)
    End Sub

    Private Sub cmbVD04_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVD04.LostFocus
        If cmbVD04.Text.Trim.Length > 0 Then
            cmbVD04.SelectedIndex = cmbVD04.FindString(cmbVD04.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' The tooltip comes from the row at the selected index in table 0 of DS_CERTIF_DOC_321P_INTER,
    ''' so the items must follow the row order; an index of -1 clears the tooltip.
    ''' </summary>
    Private Sub cmbVD04_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVD04.SelectedIndexChanged
        If cmbVD04.SelectedIndex >= 0 Then
            TTKodCertif.SetToolTip(CType(cmbVD04, Control), DS_CERTIF_DOC_321P_INTER.Tables(0).Rows(cmbVD04.SelectedIndex)("NAME").ToString)
        Else
            TTKodCertif.SetToolTip(CType(cmbVD04, Control), "")
        End If
    End Sub

    ''' <summary>
    ''' Covers typing as well as selection: the trimmed text must equal an item for its row name to
    ''' appear in the tooltip.
    ''' </summary>
    Private Sub cmbVD04_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVD04.TextChanged
        Dim strKOD_CERTIF As String = cmbVD04.Text.Trim
        If cmbVD04.Items.IndexOf(strKOD_CERTIF) >= 0 Then
            TTKodCertif.SetToolTip(CType(cmbVD04, Control), DS_CERTIF_DOC_321P_INTER.Tables(0).Rows(cmbVD04.Items.IndexOf(strKOD_CERTIF))("NAME").ToString)
        Else
            TTKodCertif.SetToolTip(CType(cmbVD04, Control), "")
        End If
    End Sub

    ''' <summary>
    ''' Same prefix lookup and message as for cmbKD0, but without the address-group refresh.
    ''' </summary>
    Private Sub cmbVD04_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cmbVD04.Validated
        If cmbVD04.Text.Trim.Length > 0 Then
            cmbVD04.SelectedIndex = cmbVD04.FindString(cmbVD04.Text.Trim)
            If cmbVD04.SelectedIndex < 0 Then
                MsgError("Код вида документа отсутствует в справочнике.", "Сообщение")
                TabIn_Partner.SelectedTab = TabDopRekv321P
                cmbVD04.Focus()
            End If
        End If
    End Sub

    Private Sub tbVD06_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbVD06.TextChanged
        FiltrInputDate(tbVD06)
    End Sub

    Private Sub tbVD06_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbVD06.LostFocus
        FormatInputDate(tbVD06, True)
    End Sub

    Private Sub tbVD07_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbVD07.TextChanged
        FiltrInputDate(tbVD07)
    End Sub

    Private Sub tbVD07_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbVD07.LostFocus
        FormatInputDate(tbVD07, True)
    End Sub

    ''' <summary>
    ''' Only the input filter on each change is attached to tbMC_02 here.
    ''' </summary>
    Private Sub tbMC_02_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMC_02.TextChanged
        FiltrInputDate(tbMC_02)
    End Sub


End Class

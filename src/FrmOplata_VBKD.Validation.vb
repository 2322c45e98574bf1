' Checks the payment form's fields in a fixed order and returns True only when every rule passes
' or the user agrees to go on past a warning. When a rule fails, the method shows a message,
' usually switches to the tab holding the offending control (tabMain or tabDop), focuses that
' control and returns False. The order matters. Emptiness and numeric checks come first, so later
' steps can safely call CDbl on the sums, read the first character of the direction text and
' compare dates. OPL_ID selects add or edit mode, gBaseDate serves as the current date, and helper
' predicates of the class decide the contract-dependent rules.
Partial Public Class FrmOplata_VBKD
    Inherits System.Windows.Forms.Form

    Private Function Check() As Boolean
        ' Holds one character of the trimmed tbN_PS number, or "0" when the number is not exactly
        ' 22 characters; it only chooses the wording of the code warning below.
        Dim old_val As String

        Dim s As String
        Dim Message As String

        ' OPL_ID zero means a new payment and any other value means a correction; the chosen text
        ' is passed to the BCCAS.Message.Question prompts, and the same test picks "ADD" or "EDIT"
        ' for the final CheckControlMsg call.
        If OPL_ID = 0 Then
            Message = "Продолжить добавление платежа"
        Else
            Message = "Продолжить коррекцию платежа"
        End If

        ' The result starts as False, so every Exit Function below returns False; only the last
        ' line of the method sets True.
        Check = False

        'Проверка на заполнение метода платежа
        If cmbDIRECTION.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует признак (направление) платежа.", MsgBoxStyle.Exclamation, Text)
            tabs.SelectedTab = tabMain
            cmbDIRECTION.Focus()
            Exit Function
        End If

        'Проверка на заполнение кода вида валютной операции
        If Len(Trim(cmbKODOP.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код вида валютной операции.", MsgBoxStyle.Exclamation, Text)
            tabs.SelectedTab = tabMain
            cmbKODOP.Focus()
            Exit Function
        End If

        'Проверка кода вида валютной операции
        If cmbKODOP.Text.Trim.Length > 0 AndAlso cmbKODOP.FindStringExact(cmbKODOP.Text.Trim) < 0 Then
            If tbN_PS.Text.Trim.Length = 22 Then
                ' Substring(19, 1) is the 20th character, the same position that Mid(tbN_PS.Text,
                ' 20, 1) reads further down. For a 22-character number whose 20th character is
                ' "5", the credit-agreement wording is shown.
                old_val = tbN_PS.Text.Trim.Substring(19, 1)
            Else
                old_val = "0"
            End If
            Select Case old_val
                Case 0
                    s = "Код вида валютной операции отсутствует в Перечне валютных операций клиентов уполномоченных банков."
                Case "1", "2", "3", "4", "9"
                    s = "Код вида валютной операции отсутствует в Перечне валютных операций клиентов уполномоченных банков или" & vbNewLine & _
                    "для указанного кода вида валютной операции снят признак использования в платежах по учтённым контрактам ( ПС (контракты) )."
                Case "5", "6"
                    s = "Код вида валютной операции отсутствует в Перечне валютных операций клиентов уполномоченных банков или" & vbNewLine & _
                    "для указанного кода вида валютной операции снят признак использования в платежах по учтённым договорам ( ПС (кредитные договоры) )."
                Case Else
                    s = "Код вида валютной операции отсутствует в Перечне валютных операций клиентов уполномоченных банков."
            End Select
            ' Any answer other than OK, including Cancel or closing the box, stops validation on
            ' the code field.
            If MsgBox(s & vbNewLine & vbNewLine & "Продолжить выполнение операции?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Предупреждающее сообщение") <> MsgBoxResult.Ok Then
                tabs.SelectedTab = tabMain
                cmbKODOP.Focus()
                Exit Function
            End If
        End If

        'Проверка на заполнение кода вала¬юты платежа
        If Len(Trim(cmbVALP.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты платежа.", MsgBoxStyle.Exclamation, Text)
            tabs.SelectedTab = tabMain
            cmbVALP.Focus()
            Exit Function
        End If

        'Проверка на заполнение суммы платежа
        If Len(Trim(tbSUMP.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует сумма платежа.", MsgBoxStyle.Exclamation, Text)
            tabs.SelectedTab = tabMain
            tbSUMP.Focus()
            Exit Function
        Else
            Try
                ' The text is converted to a number for the comparison. Text that is not a number
                ' lands in the Catch, which reports it, focuses the field and returns False.
                If tbSUMP.Text <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                    tabs.SelectedTab = tabMain
                    tbSUMP.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                tabs.SelectedTab = tabMain
                tbSUMP.Focus()
                Exit Function
            End Try
        End If

        'Проверка на заполнение кода вала¬юты цены контракта
        If Len(Trim(cmbVALK.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты цены контракта.", MsgBoxStyle.Exclamation, Text)
            tabs.SelectedTab = tabMain
            cmbVALK.Focus()
            Exit Function
        End If

        'Проверка на заполнение суммы платежа в валюте цены контракта
        If Len(Trim(tbSUMK.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует сумма платежа в валюте цены контракта.", MsgBoxStyle.Exclamation, Text)
            tabs.SelectedTab = tabMain
            tbSUMK.Focus()
            Exit Function
        Else
            Try
                If tbSUMK.Text <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                    tabs.SelectedTab = tabMain
                    tbSUMK.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                tabs.SelectedTab = tabMain
                tbSUMK.Focus()
                Exit Function
            End Try
        End If

        ' Both sums are known here to be positive numbers. If the currencies differ, the sums are
        ' equal and CheckKLIR_VAL rejects the pair (contract currency first), a sum below 1 (for
        ' example 0.5 and 0.5) only asks for confirmation, while 100 and 100 is refused outright.
        If (CDbl(tbSUMK.Text.Trim) = CDbl(tbSUMP.Text.Trim)) And (cmbVALK.Text.Trim <> cmbVALP.Text.Trim) Then
            If Not CheckKLIR_VAL(cmbVALK.Text.Trim, cmbVALP.Text.Trim) Then
                'Проверка на одинаковые значения суммы платежа и суммы в валюте цены контракта
                If CDbl(tbSUMP.Text.Trim) < 1 Then
                    ' This prompt continues only on Yes; any other result stops. Several later
                    ' prompts test for No instead, so any other result lets them continue.
                    If BCCAS.Message.Question("Одинаковые значения суммы платежа в валюте цены контракта и в валюте платежа при разных валютах.", _
                        "Продолжить выполнение операции?", Message, True) <> Windows.Forms.DialogResult.Yes Then
                        tabs.SelectedTab = tabMain
                        tbSUMP.Focus()
                        Exit Function
                    End If
                Else
                    Check = False
                    Beep()
                    MsgBox("Одинаковые значения суммы платежа в валюте цены контракта и в валюте платежа при разных валютах.", MsgBoxStyle.Exclamation, Text)
                    tabs.SelectedTab = tabMain
                    tbSUMP.Focus()
                    Exit Function
                End If
            End If
        End If

        ' With the same currency on both sides the sums must match exactly; for example, 100
        ' against 100.5 is refused.
        If CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim) And cmbVALK.Text.Trim = cmbVALP.Text.Trim Then
            Beep()
            MsgBox("Разные значения суммы платежа в валюте цены контракта и в валюте платежа при одинаковых валютах.", MsgBoxStyle.Exclamation, Text)
            tabs.SelectedTab = tabMain
            tbSUMP.Focus()
            Exit Function
        End If

        ' The date must be valid before it is compared, since every later comparison goes through
        ' FormatDateForEqual on its text. A blank date is caught by the Else branch, so tbD_REFER
        ' holds a valid date in all later checks.
        If Len(Trim(tbD_REFER.Text)) > 0 Then
            'Проверка на корректность даты
            If Not CheckDate(Trim(tbD_REFER.Text)) Then
                Beep()
                MsgBox("Некорректное значение даты платежа.", MsgBoxStyle.Exclamation, Text)
                tabs.SelectedTab = tabMain
                tbD_REFER.Focus()
                Exit Function
            End If
            'Проверка на дату платежа и текущ. день
            If FormatDateForEqual(tbD_REFER.Text) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата платежа превышает текущую системную дату.", MsgBoxStyle.Exclamation, Text)
                tabs.SelectedTab = tabMain
                tbD_REFER.Focus()
                Exit Function
            End If
            'Проверка на период выполнения проверок 01.10.2012
            If FormatDateForEqual(tbD_REFER.Text) >= FormatDateForEqual("01.03.2018") AndAlso cmbPRIZ_138.SelectedIndex <> 2 Then
                Beep()
                MsgBox("Укажите нормативный правовой акт Банка России № 181-И.", MsgBoxStyle.Exclamation, Text)
                tabs.SelectedTab = tabMain
                cmbPRIZ_138.Focus()
                Exit Function
            ElseIf (FormatDateForEqual(tbD_REFER.Text) >= FormatDateForEqual("01.10.2012")) AndAlso
                (FormatDateForEqual(tbD_REFER.Text) < FormatDateForEqual("01.03.2018")) AndAlso cmbPRIZ_138.SelectedIndex <> 1 AndAlso cmbPRIZ_138.SelectedIndex <> 2 Then
                Beep()
                MsgBox("Укажите нормативный правовой акт Банка России № 138-И, либо 181-И.", MsgBoxStyle.Exclamation, Text)
                tabs.SelectedTab = tabMain
                cmbPRIZ_138.Focus()
                Exit Function
            End If
        Else
            Beep()
            MsgBox("Не заполнена дата платежа.", MsgBoxStyle.Exclamation, Text)
            tabs.SelectedTab = tabMain
            tbD_REFER.Focus()
            Exit Function
        End If

        'Проверка на заполнение кода страны
        If Len(Trim(cmbCountry.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код страны банка - получателя (отправителя) платежа.", MsgBoxStyle.Exclamation, Text)
            tabs.SelectedTab = tabMain
            cmbCountry.Focus()
            Exit Function
        End If

        'Проверка на заполнение Бз "Детализация платежа обязательна для кодов вида валютной операции 35010 и 35020"
        If (cmbTYPE.SelectedIndex = -1) And ((cmbKODOP.Text.Trim = "35010") Or (cmbKODOP.Text.Trim = "35020")) Then
            If BCCAS.Message.Question("Отсутствует детализация для кода вида валютной операции " & cmbKODOP.Text.Trim & ".", _
                        "Продолжить выполнение операции?", Message, True) = Windows.Forms.DialogResult.No Then
                cmbTYPE.Enabled = True
                tabs.SelectedTab = tabMain
                cmbTYPE.Focus()
                Exit Function
            End If
        End If

        ' Mid is 1-based and returns an empty string for a short number, so an untrimmed or short
        ' tbN_PS does not throw here; the detail combo is expected only when the 20th character is
        ' "5" or "6".
        If (cmbTYPE_99010.SelectedIndex = -1) And (cmbKODOP.Text.Trim = "99010") And ((Mid(tbN_PS.Text, 20, 1) = "5") Or (Mid(tbN_PS.Text, 20, 1) = "6")) Then
            If BCCAS.Message.Question("Отсутствует детализация для кода вида валютной операции " & cmbKODOP.Text.Trim & ".", _
                        "Продолжить выполнение операции?", Message, True) = Windows.Forms.DialogResult.No Then
                cmbTYPE_99010.Enabled = True
                tabs.SelectedTab = tabMain
                cmbTYPE_99010.Focus()
                Exit Function
            End If
        End If

        ' These expected-date rules apply only when a nonzero cmbPRIZ_138 index is chosen. The
        ' expected date is required for an advance payment (per IsOplataAdvance) with direction 0,
        ' 2 or 9, and it must be empty in every other case.
        If cmbPRIZ_138.SelectedIndex > 0 Then   ' с 2012 обязательность признаков
            If cmbDIRECTION.Text.Trim.Substring(0, 1) = "0" Or cmbDIRECTION.Text.Trim.Substring(0, 1) = "2" Or cmbDIRECTION.Text.Trim.Substring(0, 1) = "9" Then
                If IsOplataAdvance(cmbKODOP.Text.Trim, "01.10.2012") Then
                    If tbD_OZHID.Text.Trim.Length = 0 Then      '  если не заполнено поле "Ожидаемый срок "
                        ' Code 21300 is the one exception: a missing expected date there only
                        ' triggers a question, and the user may go on.
                        If cmbKODOP.Text.Trim <> "21300" Then    ' кроме кода вида ВО 21300   "
                            Beep()
                            MsgBox("Отсутствует ожидаемый срок.", MsgBoxStyle.Exclamation, Text)
                            tabs.SelectedTab = tabDop
                            tbD_OZHID.Focus()
                            Exit Function
                        ElseIf BCCAS.Message.Question("Отсутствует ожидаемый срок.", "Продолжить?", Message, True) = Windows.Forms.DialogResult.No Then
                            tabs.SelectedTab = tabDop
                            tbD_OZHID.Focus()
                            Exit Function
                        End If
                    End If
                ElseIf tbD_OZHID.Text.Trim.Length > 0 Then      '  если заполнено поле "Ожидаемый срок "
                    Beep()
                    MsgBox("Ожидаемый срок указывается для авансовых платежей и признаков платежа 2, 9 или 0.", MsgBoxStyle.Exclamation, Text)
                    tabs.SelectedTab = tabDop
                    tbD_OZHID.Focus()
                    Exit Function
                End If
            ElseIf tbD_OZHID.Text.Trim.Length > 0 Then
                Beep()
                MsgBox("Ожидаемый срок указывается для авансовых платежей и признаков платежа 2, 9 или 0.", MsgBoxStyle.Exclamation, Text)
                tabs.SelectedTab = tabDop
                tbD_OZHID.Focus()
                Exit Function
            End If

            'Проверка заполнения 52_Ожидаемый срок и дата платежа
            If tbD_OZHID.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbD_OZHID.Text) < FormatDateForEqual(tbD_REFER.Text) Then
                Beep()
                MsgBox("Ожидаемый срок раньше даты платежа.", MsgBoxStyle.Exclamation, Text)
                tabs.SelectedTab = tabDop
                tbD_OZHID.Focus()
                Exit Function
            End If

            If tbN_PS.Text.Trim.Length > 0 AndAlso tbD_OZHID.Text.Trim.Length > 0 Then
                Dim sDATE_D_END As String = ""
                ' The message shows whatever sDATE_D_END holds after Check_DATE_D_END returns; the
                ' check runs only when both the number and the expected date are filled.
                If Not Check_DATE_D_END(sDATE_D_END, tbD_OZHID.Text.Trim) Then
                    Beep()
                    MsgBox("Ожидаемый срок превышает дату завершения исполнения обязательств " & sDATE_D_END & ".", MsgBoxStyle.Exclamation, Text)
                    tabs.SelectedTab = tabDop
                    tbD_OZHID.Focus()
                    Exit Function
                End If
            End If
        End If

        'Проверка на наличие кода Банка
        If tbREGNB1.Text.Length <> 4 Then
            Beep()
            MsgBox("Регистрационный номер Банка должен состоять из четырех символов.", MsgBoxStyle.Exclamation, Text)
            tabs.SelectedTab = tabMain
            tbREGNB1.Focus()
            Exit Function
        End If
        If tbREGNB2.Text.Length <> 4 Then
            Beep()
            MsgBox("Порядковый номер Банка должен состоять из четырех символов.", MsgBoxStyle.Exclamation, Text)
            tabs.SelectedTab = tabMain
            tbREGNB2.Focus()
            Exit Function
        End If
        'Проверка на правильность кода Банка
        Dim iREGNN As Integer

        ' iREGNN only receives the parsed value; a CInt failure is what marks the field as
        ' invalid.
        Try
            iREGNN = CInt(tbREGNB1.Text)
        Catch exp As Exception
            Beep()
            MsgBox("Регистрационный номер Банка должен состоять из четырех цифр.", MsgBoxStyle.Exclamation, Text)
            tabs.SelectedTab = tabMain
            tbREGNB1.Focus()
            Exit Function
        End Try
        'Первые два знака Рег. № должны быть обязательно целыми, последние два - CHAR (значение GU)
        If tbREGNB2.Text.Substring(0, 2) <> "GU" Then
            Try
                iREGNN = CInt(tbREGNB2.Text)
            Catch exp As Exception
                Beep()
                MsgBox("Порядковый номер Банка должен состоять из четырех цифр.", MsgBoxStyle.Exclamation, Text)
                tabs.SelectedTab = tabMain
                tbREGNB2.Focus()
                Exit Function
            End Try
        Else
            'Проверка на правильность кода Банка
            Try
                iREGNN = CInt(tbREGNB2.Text.Substring(2, 2))
            Catch exp As Exception
                Beep()
                MsgBox("Некорректное значение 3 и 4 символов в порядковом номере Банка.", MsgBoxStyle.Exclamation, Text)
                tabs.SelectedTab = tabMain
                tbREGNB2.Focus()
                Exit Function
            End Try
        End If

        'Проверка на наличие кода Банка
        If tbREGNB_KOR1.Text.Length > 0 Or tbREGNB_KOR2.Text.Length > 0 Then
            If tbREGNB_KOR1.Text.Length <> 4 Then
                Beep()
                MsgBox("Регистрационный номер Банка должен состоять из четырех символов.", MsgBoxStyle.Exclamation, Text)
                tabs.SelectedTab = tabMain
                tbREGNB_KOR1.Focus()
                Exit Function
            End If
            If tbREGNB_KOR2.Text.Length <> 4 Then
                Beep()
                MsgBox("Порядковый номер Банка должен состоять из четырех символов.", MsgBoxStyle.Exclamation, Text)
                tabs.SelectedTab = tabMain
                tbREGNB_KOR2.Focus()
                Exit Function
            End If
            'Проверка на правильность кода Банка
            Try
                iREGNN = CInt(tbREGNB_KOR1.Text)
            Catch exp As Exception
                Beep()
                MsgBox("Регистрационный номер Банка должен состоять из четырех цифр.", MsgBoxStyle.Exclamation, Text)
                tabs.SelectedTab = tabMain
                tbREGNB_KOR1.Focus()
                Exit Function
            End Try
            'Первые два знака Рег. № должны быть обязательно целыми
            If tbREGNB_KOR2.Text.Substring(0, 2) <> "GU" Then
                Try
                    iREGNN = CInt(tbREGNB_KOR2.Text)
                Catch exp As Exception
                    Beep()
                    MsgBox("Порядковый номер Банка должен состоять из четырех цифр.", MsgBoxStyle.Exclamation, Text)
                    tabs.SelectedTab = tabMain
                    tbREGNB_KOR2.Focus()
                    Exit Function
                End Try
            Else
                'Проверка на правильность кода Банка
                Try
                    iREGNN = CInt(tbREGNB_KOR2.Text.Substring(2, 2))
                Catch exp As Exception
                    Beep()
                    MsgBox("Некорректное значение 3 и 4 символов в порядковом номере Банка.", MsgBoxStyle.Exclamation, Text)
                    tabs.SelectedTab = tabMain
                    tbREGNB_KOR2.Focus()
                    Exit Function
                End Try
            End If
        End If

        ' Three cases are handled in order. If the flag is set but IsPS_F1_VBK_R7_2_1_PRIZ rejects
        ' the contract, the payment is refused. If the flag is clear but the contract qualifies,
        ' the user is asked and only No stops. If the flag is set on a payment dated before the
        ' earlier literal date, the payment is refused.
        If chkPRIZ_FIX.Checked AndAlso Not IsPS_F1_VBK_R7_2_1_PRIZ(RESIDENT_ID, PS_ID, tbN_PS.Text.Trim) Then
            Beep()
            MsgBox("Внимание!" & vbNewLine & _
                   "Признак периодического фиксированного платежа может быть указан только для платежа по учтенному контракту, указанному в пункте 8.5 Инструкции Банка России № 181-И." & vbNewLine & vbNewLine, _
                       MsgBoxStyle.Exclamation, Text)
            tabs.SelectedTab = tabMain
            chkPRIZ_FIX.Focus()
            Exit Function
        ElseIf Not chkPRIZ_FIX.Checked AndAlso _
            IsPS_F1_VBK_R7_2_1_PRIZ(RESIDENT_ID, PS_ID, tbN_PS.Text.Trim) AndAlso _
            BCCAS.Message.Question("Внимание! Платёж идентифицирован на учтенный контракт, указанный в пункте 8.5 Инструкции Банка России № 181-И." & vbNewLine & _
                             "Возможно, Вы забыли установить признак периодического фиксированного платежа.", "Продолжить?", Text, True) = Windows.Forms.DialogResult.No Then
            tabs.SelectedTab = tabMain
            chkPRIZ_FIX.Focus()
            Exit Function
        ElseIf tbD_REFER.Text.Trim.Length > 0 AndAlso _
            FormatDateForEqual(tbD_REFER.Text) < FormatDateForEqual("01.10.2012") And chkPRIZ_FIX.Checked Then
            Beep()
            MsgBox("Признак периодического фиксированного платежа по учтенному контракту, указанному в пункте 8.5 Инструкции Банка России № 181-И может указываться только для платежа с датой не ранее 01.10.2012.",
                       MsgBoxStyle.Exclamation, Text)
            tabs.SelectedTab = tabMain
            chkPRIZ_FIX.Focus()
            Exit Function
        End If

        'Проверка на заполнение порядкового номера корректировки
        If tbN_KOR.Text.Trim.Length > 0 Then
            Try
                If CInt(tbN_KOR.Text.Trim) <= 0 Then
                    BCCAS.Message.Information("Некорректное значение порядкового номера корректировки.", "", Text)
                    tabs.SelectedTab = tabMain
                    tbN_KOR.Focus()
                    Exit Function
                End If
            Catch exp As Exception
                BCCAS.Message.Information("Некорректное значение порядкового номера корректировки.", "", Text)
                tabs.SelectedTab = tabMain
                tbN_KOR.Focus()
                Exit Function
            End Try
        End If

        ' Only the first matching branch of this ElseIf chain is reported. With a nonzero act
        ' index and the correction flag set, a correction number is required for dates from the
        ' literal date on or when an advance return date is filled. Otherwise an advance return
        ' date needs an expected date that is not later than it and lies within the obligations
        ' end date.
        If cmbPRIZ_138.SelectedIndex > 0 AndAlso _
            chkKOR.Checked = True AndAlso _
            FormatDateForEqual(tbD_REFER.Text.Trim) >= FormatDateForEqual("28.12.2015") AndAlso _
            tbN_KOR.Text.Trim.Length = 0 Then
            BCCAS.Message.Information("Для платежа с признаком корректировки и датой, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать порядковый номер корректировки.", "", Text)
            tabs.SelectedTab = tabMain
            tbN_KOR.Focus()
            Exit Function
        ElseIf cmbPRIZ_138.SelectedIndex > 0 AndAlso _
            chkKOR.Checked = True AndAlso _
            tbD_AVANS.Text.Trim.Length > 0 AndAlso _
            tbN_KOR.Text.Trim.Length = 0 Then
            BCCAS.Message.Information("Для платежа с признаком корректировки и заполненным полем Срок возврата аванса, следует указать порядковый номер корректировки.", "", Text)
            tabs.SelectedTab = tabMain
            tbN_KOR.Focus()
            Exit Function
        ElseIf tbD_AVANS.Text.Trim.Length > 0 AndAlso tbD_OZHID.Text.Trim.Length = 0 Then
            BCCAS.Message.Information("При указании срока возврата аванса необходимо указать ожидаемый срок.", "", Text)
            tabs.SelectedTab = tabDop
            tbD_OZHID.Focus()
            Exit Function
        ElseIf tbD_AVANS.Text.Trim.Length > 0 AndAlso tbD_OZHID.Text.Trim.Length > 0 AndAlso _
            FormatDateForEqual(tbD_AVANS.Text.Trim) < FormatDateForEqual(tbD_OZHID.Text.Trim) Then
            BCCAS.Message.Information("Ожидаемый срок превышает срок возврата аванса.", "", Text)
            tabs.SelectedTab = tabDop
            tbD_OZHID.Focus()
            Exit Function
        ElseIf tbN_PS.Text.Trim.Length > 0 AndAlso tbD_AVANS.Text.Trim.Length > 0 Then
            Dim sDATE_D_END As String = ""
            If Not Check_DATE_D_END(sDATE_D_END, tbD_AVANS.Text.Trim) Then
                Beep()
                MsgBox("Срок возврата аванса превышает дату завершения исполнения обязательств " & sDATE_D_END & ".", MsgBoxStyle.Exclamation, Text)
                tabs.SelectedTab = tabDop
                tbD_AVANS.Focus()
                Exit Function
            End If
        End If

        ' For index 2, the document flag is rejected when it is empty or starts with "1" or "5";
        ' any other first character is accepted.
        If cmbPRIZ_138.SelectedIndex = 2 Then
            If cmbPR_PRED_DOC.Text.Length = 0 Or (cmbPR_PRED_DOC.Text.Length > 0 AndAlso (cmbPR_PRED_DOC.Text.Substring(0, 1) = "1" Or cmbPR_PRED_DOC.Text.Substring(0, 1) = "5")) Then
                BCCAS.Message.Information("В признаке представления документов необходимо указать одно из следующих значений: 2, 3, 4.", Text)
                tabs.SelectedTab = tabMain
                cmbPR_PRED_DOC.Focus()
                Exit Function
            End If
        End If

        ' The document submission date is optional, but when it is filled it must be a valid date
        ' and may not be later than gBaseDate.
        If tbD_SPR_PRED.Text.Trim.Length > 0 Then
            If Not CheckDate(Trim(tbD_SPR_PRED.Text)) Then
                BCCAS.Message.Information("Некорректное значение даты представления документов, связанных с проведением операции.", Text)
                tabs.SelectedTab = tabMain
                tbD_SPR_PRED.Focus()
                Exit Function
            End If
            If FormatDateForEqual(tbD_SPR_PRED.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                BCCAS.Message.Information("Дата представления документов, связанных с проведением операции, превышает текущую системную дату.", Text)
                tbD_SPR_PRED.Focus()
                Exit Function
            End If
        End If

        'Проверка на одновременное заполнение метода проведения расчётов с нерезидентами в наличной форме
        'и метода проведения расчётов через счета резидента в банках за пределами РФ
        If cmbPR_CASH.Text.Length > 0 Then
            If (cmbKODS_IN_BANK.Text.Length > 0) Or (cmbZARUBEZH_SCHET.Text.Length > 0) Then
                BCCAS.Message.Warning("Одновременное заполнение информации о проведении расчётов с нерезидентами в наличной форме " & _
                    "и информации о проведении расчётов через счета резидента в банках за пределами РФ недопустимо.", Text)
                tabs.SelectedTab = tabMain
                cmbKODS_IN_BANK.Focus()
                Check = False
                Exit Function
            End If

            If cmbPR_PRED_DOC.Text.Length = 0 OrElse cmbPR_PRED_DOC.Text(0) <> "4" Then
                BCCAS.Message.Warning("При указании информации о проведении расчётов с нерезидентами в наличной форме " & _
                    "признак представления документов должен иметь значение ""4"".", Text)
                tabs.SelectedTab = tabMain
                cmbPR_PRED_DOC.Focus()
                Check = False
                Exit Function
            End If

            ' The first two characters of the cash flag limit the direction: "НС" allows only "1"
            ' and "НК" allows "1" or "2"; any other prefix places no limit on the direction.
            Dim rn As String = cmbPR_CASH.Text.Substring(0, 2)
            Dim dir As String = cmbDIRECTION.Text.Substring(0, 1)
            If rn = "НС" AndAlso dir <> "1" Then
                BCCAS.Message.Warning("При указанном признаке проведения расчётов с нерезидентами в наличной форме (""НС"") признак платежа должен иметь значение ""1"".", Text)
                tabs.SelectedTab = tabMain
                cmbDIRECTION.Focus()
                Check = False
                Exit Function
            ElseIf rn = "НК" AndAlso dir <> "1" AndAlso dir <> "2" Then
                BCCAS.Message.Information("При указанном признаке проведения расчётов с нерезидентами в наличной форме (""НК"") признак платежа должен иметь значение ""1"" или ""2"".", Text)
                tabs.SelectedTab = tabMain
                cmbDIRECTION.Focus()
                Check = False
                Exit Function
            End If
        End If


        'Проверка на валюту для выбранного счёта
        If cmbZARUBEZH_SCHET.Enabled And If(cmbZARUBEZH_SCHET.SelectedValue, -1) <> -1 Then
            Dim kodv = CType(cmbZARUBEZH_SCHET.SelectedItem, DataRowView)("KODV").ToString
            tabs.SelectedTab = tabMain
            ' An empty KODV skips the comparison; a mismatch is only a warning, and only a No
            ' answer stops on the account combo.
            If kodv <> "" And cmbVALP.Text <> kodv AndAlso _
               BCCAS.Message.Question($"Валюта платежа {cmbVALP.Text} не соответствует значению {kodv} в сведениях о счете в банке-нерезиденте.",
                                "Продолжить выполнение операции?", Text, True) = DialogResult.No Then
                cmbZARUBEZH_SCHET.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' The last step is CheckControlMsg in add or edit mode, and it runs only after every field
        ' rule above has passed or been confirmed.
        If Not CheckControlMsg(If(OPL_ID = 0, "ADD", "EDIT")) Then
            tabs.SelectedTab = tabMain
            Exit Function
        End If

        ' Reached only when each check passed or each warning was answered with continue.
        Check = True
    End Function

End Class

' Validates the confirming-documents certificate form before it is saved. Check reads the controls
' in a fixed order and stops at the first hard error: it beeps, shows a message, switches
' TabSPR_CONFIRM to the tab that holds the field, focuses that field and returns False. Some rules
' are only warnings asked through Message.Question, and a Yes lets validation go on. A few answers
' also change the form, such as filling "БН", copying totals into the sub-sums or ticking
' chkPR_NOT_CALC. Check relies on form state such as _ps_id, _userOperation, _spr_id, prevN_KOR
' and gBaseDate, and on helpers such as FormatDateForEqual, CheckND, Check_D_OZHID_D_END and
' VK.CheckKLIR_VAL.
Imports System.Data.OleDb
Imports BCCAS
Imports BCCAS.Data.Access
Imports BCCAS.Data.Service
Imports System.Web.Mail
Imports System.Math

Partial Public Class FrmSPR_CONFIRMD_138I
    Inherits System.Windows.Forms.Form

    '    '*************************************************************
    '    ' Проверки.
    '    '*************************************************************
    Private Function Check() As Boolean
        ' The result starts as False, so every Exit Function below returns False. Only the
        ' assignment in the final Else branch turns it True, and only after every rule has passed
        ' or been confirmed.
        Check = False
        ' The certificate number is required and must convert to a positive integer. For example,
        ' "0" or "-3" is rejected by the comparison, and "abc" makes CInt throw, which the Catch
        ' turns into the same kind of message.
        If Len(Trim(tbNumberSpravki.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует номер справки о подтверждающих документах.", MsgBoxStyle.Exclamation, Me.Text)
            tbNumberSpravki.Focus()
            Exit Function
        Else
            Try
                If CInt(tbNumberSpravki.Text.Trim()) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение номера справки.", MsgBoxStyle.Exclamation, Me.Text)
                    tbNumberSpravki.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение номера справки", MsgBoxStyle.Exclamation, Me.Text)
                tbNumberSpravki.Focus()
                Exit Function
            End Try
        End If
        ' Runs only when a passport record is linked. If Check_F1_VBK_R7_2_1_PRIZ reports False,
        ' the user is warned that such a certificate is not expected, and only a Yes lets
        ' validation continue.
        If (_ps_id <> 0) Then
            If (Not Check_F1_VBK_R7_2_1_PRIZ()) Then
                If Message.Question("Внимание!" & vbNewLine & "Справка ссылается на ПС, который оформлен по контракту, указанному в пункте 9.5 Инструкции Банка России № 138-И. Резидент не должен представлять в банк справку о подтверждающих документах и подтверждающие документы. Раздел III ВБК не заполняется.", "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
                    Exit Function
                End If
            End If
        End If
        'дата представления
        If Len(tbD_PRED.Text.Trim) = 0 Then
            ' The fill-in date is mandatory because later rules compare the document date, the
            ' bank submission date and the correction number rule against it.
            Beep()
            MsgBox("Некорректное значение даты.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_PRED.Focus()
            Exit Function
        End If
        ' gBaseDate is formatted as dd.MM.yyyy, like the text boxes, so both sides pass through
        ' FormatDateForEqual in the same form before comparison. A fill-in date later than
        ' gBaseDate is rejected.
        If FormatDateForEqual(tbD_PRED.Text.Trim()) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата справки превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_PRED.Focus()
            Exit Function
        End If
        'проверка дат ввода.
        If FormatDateForEqual(tbD_PRED.Text.Trim()) < "20040615" Then
            Beep()
            MsgBox("Дата справки меньше 15.06.2004 .", MsgBoxStyle.Exclamation, Me.Text)
            tbD_PRED.Focus()
            Exit Function
        End If
        'дата представления справки в Банк
        If Len(tbD_PRED_BANK.Text.Trim) > 0 Then
            If FormatDateForEqual(tbD_PRED_BANK.Text.Trim()) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            End If
            If FormatDateForEqual(tbD_PRED_BANK.Text.Trim()) < FormatDateForEqual(tbD_PRED.Text.Trim()) Then
                Beep()
                MsgBox("Дата заполнения справки превышает дату представления справки в Банк.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            End If

            '22/08/2012
            If FormatDateForEqual(tbD_PRED_BANK.Text.Trim()) < FormatDateForEqual("01.10.2012") Then
                Beep()
                MsgBox("Дата представления в Банк СПД по форме Инструкции № 138-И не может быть меньше 01.10.2012 - даты вступления в силу Инструкции № 138-И.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            End If
        End If

        'дата принятия Банком СПД МС ВБК
        If Len(tbD_ACCEPT.Text.Trim) > 0 Then
            ' An acceptance date makes the bank submission date mandatory. Focus goes to the
            ' submission field, which is the one that needs filling.
            If tbD_PRED_BANK.Text.Trim().Length = 0 Then
                Beep()
                MsgBox("Дата принятия справки заполняется в том случае, если заполнена Дата представления справки в Банк.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            End If
            ' The acceptance date may not be later than gBaseDate. Otherwise it may not be earlier
            ' than the submission date.
            If FormatDateForEqual(tbD_ACCEPT.Text.Trim()) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата принятия Банком Справки о подтверждающих документах превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_ACCEPT.Focus()
                Exit Function
            Else
                '[!] 11/08/2016 по КМ-226
                If FormatDateForEqual(tbD_ACCEPT.Text.Trim()) < FormatDateForEqual(IIf(tbD_PRED_BANK.Text.Trim().Length = 0, tbD_PRED.Text.Trim(), tbD_PRED_BANK.Text.Trim())) Then
                    Beep()
                    MsgBox(IIf(tbD_PRED_BANK.Text.Trim().Length = 0, "Дата Справки о подтверждающих документах в Банк", "Дата представления Справки о подтверждающих документах в Банк") & " превышает дату принятия Банком Справки о подтверждающих документах.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_ACCEPT.Focus()
                    Exit Function
                End If
            End If
        End If
        'проверка номера п/п
        If (Len(Trim(tbNPP.Text))) > 0 Then
            ' The payment order number is required and must convert to a positive integer, just
            ' like the certificate number, with conversion failures caught the same way.
            Try
                If CInt(tbNPP.Text.Trim()) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение номера п/п", MsgBoxStyle.Exclamation, Me.Text)
                    tbNPP.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение номера п/п", MsgBoxStyle.Exclamation, Me.Text)
                tbNPP.Focus()
                Exit Function
            End Try
        Else
            Beep()
            MsgBox("Отсутствует номер п/п.", MsgBoxStyle.Exclamation, Me.Text)
            tbNPP.Focus()
            Exit Function
        End If
        ' From here on, failures switch to TabOSNOV before focusing, so the field the message
        ' refers to is visible. The document date is required and may not be later than gBaseDate.
        If Len(Trim(tbD_DOC.Text)) = 0 Then
            Beep()
            MsgBox("Некорректное значение даты.", MsgBoxStyle.Exclamation, Me.Text)
            'проверка на дату документа
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbD_DOC.Focus()
            Exit Function
        End If
        If FormatDateForEqual(tbD_DOC.Text.Trim()) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата документа д.б. не больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbD_DOC.Focus()
            Exit Function
        End If
        ' Only non-correction certificates require the document date to be no later than the
        ' fill-in date. A correction may describe a document dated after the certificate.
        If Not chkKOR.Checked Then
            If FormatDateForEqual(tbD_DOC.Text.Trim()) > FormatDateForEqual(tbD_PRED.Text.Trim()) Then
                Beep()
                MsgBox("Дата оформления подтверждающего  документа превышает дату заполнения справки.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbD_DOC.Focus()
                Exit Function
            End If
        End If

        ' A correction without the date of its basis document is only a warning. Answering No
        ' returns False with focus on that date field.
        If chkKOR.Checked And tbD_IZM_FOR_KOR.Text.Trim.Length = 0 Then
            If Message.Question("Отсутствует Дата документа-основания корректировки ПД.", "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbD_IZM_FOR_KOR.Focus()
                Exit Function
            End If
        End If
        ' This test runs whether or not chkKOR is ticked. A basis date later than gBaseDate is a
        ' hard error. A basis date earlier than the document date, when both are filled, is only a
        ' warning the user can accept.
        If FormatDateForEqual(tbD_IZM_FOR_KOR.Text.Trim()) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата документа-основания корректировки ПД больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbD_IZM_FOR_KOR.Focus()
            Exit Function
        ElseIf tbD_IZM_FOR_KOR.Text.Trim.Length > 0 And tbD_DOC.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_IZM_FOR_KOR.Text.Trim()) < FormatDateForEqual(tbD_DOC.Text.Trim()) Then
                If Message.Question("Дата документа-основания корректировки ПД меньше Даты документа.", "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbD_IZM_FOR_KOR.Focus()
                    Exit Function
                End If
            End If

        End If

        '7/04/2014
        If tbN_GTD.Text.Trim().Length = 0 Then
            ' An empty declaration number is not rejected outright. On Yes the literal "БН" is
            ' written into tbN_GTD and validation continues with that value, so the format checks
            ' further down see "БН".
            If Message.Question("Не указан номер ПД. Указать ""БН""?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then

                tbN_GTD.Text = "БН"

            Else
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbN_GTD.Focus()
                Exit Function

            End If
        End If

        ' CheckPrimVBK is called here, between the declaration number handling and the declaration
        ' format check. Its result does not decide whether Check goes on.
        CheckPrimVBK()

        ' For document codes 01_3 and 01_4, when neither the 9.1.1 nor the 13.4 flag is set and
        ' the document date is on or after the cutoff, the declaration number must pass CheckND.
        ' Failure is reported through Message.Information and ends validation.
        If (cmbKODD.Text.Trim = ("01_3") Or cmbKODD.Text.Trim = ("01_4")) AndAlso (Not chkPR_911.Checked) AndAlso (Not chkPR_134.Checked) Then '23.05.2013
            If (FormatDateForEqual(tbD_DOC.Text.Trim()) >= FormatDateForEqual("01.10.2013")) Then
                If Not CheckND(tbN_GTD.Text.Trim) Then
                    Message.Information("Некорректный формат номера декларации на товары (при оформлении не на основании пунктов 9.1.1 / 13.4 Инструкции Банка России № 138-И).", "", Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbN_GTD.Focus()
                    Exit Function
                End If
            End If
        End If

        'проверка кода вида документа
        If Len(Trim(cmbKODD.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код вида документа.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            cmbKODD.Focus()
            Exit Function
        End If

        'проверка кода валюты
        If Len(Trim(cmbVALP.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты документа.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            cmbVALP.Focus()
            Exit Function
        End If

        If Len(Trim(cmbNameVALP.Text)) = 0 Then
            Beep()
            MsgBox("Код валюты документа отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            cmbVALP.Focus()
            Exit Function
        End If
        'проверка суммы Т.Д.
        If tbSUMP.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует сумма подтверждающего документа.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbSUMP.Focus()
            Exit Function
        Else
            Try
                ' A negative document sum is always rejected. Zero is rejected only when a
                ' delivery sign is selected (SelectedIndex above 0) whose first character is 2 or
                ' 3, or when the 20th character of LN_PS is 5 or 6. For example, 0 with sign
                ' "1..." and LN_PS character "1" passes. Mid returns an empty string for a short
                ' LN_PS, so it cannot throw. A non-numeric sum makes CDbl throw, and the Catch
                ' handles it.
                If (CDbl(tbSUMP.Text) < 0) Or (CDbl(tbSUMP.Text) = 0 AndAlso (((cmbPRIZ_POST.SelectedIndex > 0) AndAlso (cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Or cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3")) Or (Mid(LN_PS.Text, 20, 1) = "5" Or Mid(LN_PS.Text, 20, 1) = "6"))) Then
                    Beep()
                    MsgBox("Некорректное значение суммы подтверждающего документа.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbSUMP.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы подтверждающего документа.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbSUMP.Focus()
                Exit Function
            End Try
        End If
        'проверка кода валюты цены контракта
        If Len(Trim(cmbVALK.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            cmbVALK.Focus()
            Exit Function
        End If
        If Len(Trim(cmbNameVALK.Text)) = 0 Then
            Beep()
            MsgBox("Код валюты документа отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            cmbVALK.Focus()
            Exit Function
        End If
        'проверка суммы Т.Д.
        If (Len(Trim(tbSUMK.Text)) = 0) Then
            Beep()
            MsgBox("Отсутствует сумма подтверждающего документа в валюте цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbSUMK.Focus()
            Exit Function
        Else
            Try
                ' This is the same sign and zero rule as for the document sum, applied to the sum
                ' in the contract currency.
                If (CDbl(tbSUMK.Text) < 0) Or (CDbl(tbSUMK.Text) = 0 AndAlso (((cmbPRIZ_POST.SelectedIndex > 0) AndAlso (cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Or cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3")) Or (Mid(LN_PS.Text, 20, 1) = "5" Or Mid(LN_PS.Text, 20, 1) = "6"))) Then
                    Beep()
                    MsgBox("Некорректное значение суммы подтверждающего документа в валюте цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbSUMK.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы подтверждающего документа в валюте цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbSUMK.Focus()
                Exit Function
            End Try

            ' Both sums already passed CDbl above, so these conversions cannot fail here. The
            ' check fires when the sums are equal and nonzero, the currencies differ, and
            ' VK.CheckKLIR_VAL returns False for the pair. Below 1 (for example 0.5 and 0.5) it is
            ' only a warning. At 1 or more (for example 100 and 100) it is a hard error.
            If (CDbl(tbSUMK.Text.Trim) <> 0 AndAlso CDbl(tbSUMK.Text.Trim) = CDbl(tbSUMP.Text.Trim)) And (cmbVALK.Text.Trim <> cmbVALP.Text.Trim) AndAlso Not VK.CheckKLIR_VAL(cmbVALK.Text.Trim, cmbVALP.Text.Trim) Then 'п.2.2
                If CDbl(tbSUMP.Text.Trim) < 1 Then
                    If Message.Question("Одинаковые значения суммы подтверждающего документа в валюте подтверждающего документа и в валюте цены контракта при разных валютах.", _
                            "Продолжить выполнение операции?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then

                    Else
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbSUMP.Focus()
                        Exit Function
                    End If
                Else
                    Check = False
                    Beep()
                    MsgBox("Одинаковые значения суммы подтверждающего документа в валюте подтверждающего документа и в валюте цены контракта при разных валютах.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbSUMP.Focus()
                    Exit Function
                End If
            End If
            ' With identical currency codes the two sums must match, for example 100 and 90 in the
            ' same currency is rejected. The ElseIf then rejects a zero in exactly one of the
            ' sums, for example 0 and 10, whatever the currencies.
            If ((CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim)) And cmbVALP.Text.Trim = cmbVALK.Text.Trim) Then
                Beep()
                MsgBox("Разные значения суммы подтверждающего документа" & vbNewLine & _
                       "в валюте подтверждающего документа" & vbNewLine & _
                        "и в валюте цены контракта при одинаковых валютах.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbSUMP.Focus()
                Exit Function
            ElseIf (CDbl(tbSUMK.Text.Trim) = 0 Or CDbl(tbSUMP.Text.Trim) = 0) AndAlso (CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim)) Then
                Beep()
                MsgBox("Разные значения суммы подтверждающего документа" & vbNewLine & _
                       "в валюте подтверждающего документа и в валюте цены контракта" & vbNewLine & _
                       "при указании нулевого значения в одной из сумм.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbSUMP.Focus()
                Exit Function
            End If
        End If
        'п.3.6.1
        If tbN_KOR.Text.Trim.Length > 0 Then
            ' The correction sequence number is optional here but must be a positive integer when
            ' entered. Its errors use Message.Information without a beep or tab switch.
            Try
                If (CInt(tbN_KOR.Text.Trim()) <= 0) Then
                    Message.Information("Некорректное значение порядкового номера корректировки.", "", Me.Text)
                    tbN_KOR.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Message.Information("Некорректное значение порядкового номера корректировки.", "", Me.Text)
                tbN_KOR.Focus()
                Exit Function
            End Try
        End If
        'KM-205
        If ((_userOperation = Action.Insert And _spr_id = 0 Or _userOperation = Action.Edit) And chkKOR.Checked) Then
            ' The bank submission date decides when it is filled. Otherwise the fill-in date is
            ' used. An empty correction number with the chosen date on or after the cutoff stops
            ' validation.
            If tbD_PRED_BANK.Text.Trim.Length > 0 Then
                If (FormatDateForEqual(tbD_PRED_BANK.Text.Trim()) >= FormatDateForEqual("28.12.2015") And tbN_KOR.Text.Trim.Length = 0) Then
                    Message.Information("Для справки с признаком корректировки и датой представления справки в банк, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать порядковый номер корректировки.", "", Me.Text)
                    tbN_KOR.Focus()
                    Exit Function
                End If
            ElseIf tbD_PRED.Text.Trim().Length > 0 Then
                If FormatDateForEqual(tbD_PRED.Text.Trim()) >= FormatDateForEqual("28.12.2015") And tbN_KOR.Text.Trim.Length = 0 Then
                    Message.Information("Для справки с признаком корректировки и датой справки, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать порядковый номер корректировки.", "", Me.Text)
                    tbN_KOR.Focus()
                    Exit Function
                End If
            End If
        End If
        ' prevN_KOR holds the correction number the record had before editing. Changing it on an
        ' edited correction needs confirmation, because the message warns that the new number will
        ' be applied to every declaration in the certificate.
        If _userOperation = Action.Edit And chkKOR.Checked AndAlso prevN_KOR.Trim <> tbN_KOR.Text.Trim() Then
            If Message.Question("Внимание!" & vbNewLine & "Был изменён порядковый номер корректировки " & Chr(34) & prevN_KOR & Chr(34) & ". Указанный порядковый номер корректировки будет изменён у всех ПД, входящих в данную справку.", _
                        "Продолжить выполнение операции?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            Else
                tbN_KOR.Focus()
                Exit Function
            End If
        End If
        'проверка Ф.И.О. и Должности уполномоченного лица клиента.
        If (cmbFIOUpolnomR1.Text.Trim.Length = 0 And tbDOLUpolnomR1.Text.Trim.Length > 0) Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. уполномоченного лица клиента с правом первой подписи.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If
        If (cmbFIOUpolnomR2.Text.Trim.Length = 0 And tbDOLUpolnomR2.Text.Trim.Length > 0) Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. уполномоченного лица клиента с правом второй подписи.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If
        If (cmbFIOUpolnomB.Text.Trim.Length > 0 And tbDOLUpolnomB.Text.Trim.Length = 0) Then
            Beep()
            MsgBox("Отсутствует должность уполномоченного лица Банка.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If

        If (cmbFIOUpolnomB.Text.Trim.Length = 0 And tbDOLUpolnomB.Text.Trim.Length > 0) Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. уполномоченного лица Банка.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If

        If cmbKONTR_SROK.Text.Trim.Length > 0 Then
            ' Three literal codes are accepted as they are, compared case-insensitively through
            ' ToUpper. Anything else must convert to a positive Int32. For example, "0000" passes
            ' as a literal, "000" converts to 0 and is rejected, and "12x" throws and is caught.
            Select Case cmbKONTR_SROK.Text.Trim.ToUpper
                Case Is = "НДАН", "СВТР", "0000"

                Case Else
                    Try
                        If (Convert.ToInt32(cmbKONTR_SROK.Text.Trim()) <= 0) Then
                            Beep()
                            MsgBox("Некорректное значение Контрактного срока по ПД.", MsgBoxStyle.Exclamation, Me.Text)
                            TabSPR_CONFIRM.SelectedTab = TabDopInfo
                            cmbKONTR_SROK.Focus()
                            Exit Function
                        End If
                    Catch ex As Exception
                        Beep()
                        MsgBox("Некорректное значение Контрактного срока по ПД.", MsgBoxStyle.Exclamation, Me.Text)
                        TabSPR_CONFIRM.SelectedTab = TabDopInfo
                        cmbKONTR_SROK.Focus()
                        Exit Function
                    End Try
            End Select
        End If
        ' For the listed import/export document codes, the delivery sign is required unless the
        ' section field is "III.II" and chkPR_NOT_SALDO is ticked. For example, "III.II" with the
        ' box cleared still requires the sign.
        Select Case cmbKODD.Text.Trim
            Case "01_3", "01_4", "02_3", "02_4", "03_3", "03_4", "04_3", "04_4", "15_3", "15_4"
                If cmbPRIZ_POST.Text.Trim.Length = 0 And _
                   (tbPR_N_RAZDEL_VBK.Text.Trim <> "III.II" Or _
                   (tbPR_N_RAZDEL_VBK.Text.Trim = "III.II" And chkPR_NOT_SALDO.Checked = False)) Then

                    Beep()
                    MsgBox("Отсутствует Признак поставки.", MsgBoxStyle.Exclamation, Me.Text)

                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    cmbPRIZ_POST.Focus()
                    Exit Function
                End If
        End Select

        ' A delivery sign starting with 2 requires the expected date for receiving the funds.
        ' Otherwise, an expected date that is present may not be earlier than the document date.
        If cmbPRIZ_POST.Text.Trim.Length > 0 AndAlso (cmbPRIZ_POST.Text.Length > 0 AndAlso cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" AndAlso tbD_OZHID.Text.Trim.Length = 0) Then
            Beep()
            MsgBox("Отсутствует Ожидаемый срок получения от нерезидента денежных средств.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbD_OZHID.Focus()
            Exit Function
        ElseIf tbD_OZHID.Text.Trim.Length > 0 And tbD_DOC.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_OZHID.Text.Trim()) < FormatDateForEqual(tbD_DOC.Text.Trim()) Then
                Beep()
                MsgBox("Ожидаемый срок раньше Даты документа.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbD_OZHID.Focus()
                Exit Function
            End If
        End If

        ' Check_D_OZHID_D_END returns False when the expected date goes past the obligations end
        ' date, and it fills out with the text that the message shows.
        If (tbD_OZHID.Text.Trim.Length > 0) Then
            Dim out As String = ""
            If Not (Check_D_OZHID_D_END(out)) Then
                Beep()
                MsgBox("Ожидаемый срок превышает дату завершения исполнения обязательств " & out & ".", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbD_OZHID.Focus()
                Exit Function
            End If
        End If

        Select Case cmbKODD.Text.Trim
            Case "02_3", "02_4"
                If cmbKODS.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует Код страны грузоотправителя (грузополучателя).", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    cmbKODS.Focus()
                    Exit Function
                End If

        End Select

        ' Both partial sums for signs 2 and 3 are optional, but each must parse as a number
        ' greater than zero, with conversion failures caught.
        If tbSUMP_OZHID.Text.Trim.Length > 0 Then
            Try
                If (CDbl(tbSUMP_OZHID.Text) <= 0) Then
                    Beep()
                    MsgBox("Некорректное значение суммы по признаку 2 или 3 в валюте документа.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbSUMP_OZHID.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы по признаку 2 или 3 в валюте документа.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbSUMP_OZHID.Focus()
                Exit Function
            End Try
        End If

        If tbSUMK_OZHID.Text.Trim.Length > 0 Then
            Try
                If (CDbl(tbSUMK_OZHID.Text) <= 0) Then
                    Beep()
                    MsgBox("Некорректное значение суммы по признаку поставки 2 или 3 в валюте цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbSUMK_OZHID.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы по признаку поставки 2 или 3 в валюте цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbSUMK_OZHID.Focus()
                Exit Function
            End Try
        End If

        ' By this point each partial sum and total has passed CDbl, so these comparisons cannot
        ' throw. A partial sum may not exceed its total, and the contract-currency pair is tested
        ' first.
        If (tbSUMK_OZHID.Text.Trim.Length > 0 AndAlso CDbl(tbSUMK_OZHID.Text.Trim) > CDbl(tbSUMK.Text.Trim)) Then
            Beep()
            MsgBox("Сумма в валюте цены контракта по признаку поставки 2 или 3 превышает общую сумму в валюте цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbSUMK_OZHID.Focus()
            Exit Function
        ElseIf (tbSUMP_OZHID.Text.Trim.Length > 0 AndAlso CDbl(tbSUMP_OZHID.Text.Trim) > CDbl(tbSUMP.Text.Trim)) Then
            Beep()
            MsgBox("Сумма в валюте документа по признаку поставки 2 или 3 превышает общую сумму в валюте документа.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbSUMP_OZHID.Focus()
            Exit Function

        End If
        ' This block runs only when both partial sums are present. The two total-to-partial ratios
        ' are rounded to two decimals as text and compared. For example, 1000/500 gives 2.00 and
        ' 900/450 gives 2.00, which match. With 900/400, 2.25 differs and the user is asked. The
        ' greater-than-zero guard prevents division by zero.
        If (tbSUMP_OZHID.Text.Trim.Length > 0 And tbSUMK_OZHID.Text.Trim.Length > 0) Then
            If (CDec(tbSUMP_OZHID.Text) > 0 And CDec(tbSUMK_OZHID.Text) > 0) Then
                If ((CDec(tbSUMP.Text) / CDec(tbSUMP_OZHID.Text)).ToString("N2") <> (CDec(tbSUMK.Text) / CDec(tbSUMK_OZHID.Text)).ToString("N2")) Then
                    If Message.Question("Соотношение общей суммы в валюте подтверждающего документа и суммы в валюте цены контракта не соответствует соотношению суммы по признаку поставки 2 или 3 в валюте документа и суммы по признаку поставки 2 или 3 в валюте цены контракта.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbSUMP_OZHID.Focus()
                        Exit Function
                    End If
                End If
            End If
            ' This mirrors the equal-sums-in-different-currencies rule for the totals, applied to
            ' the partial sums: a warning below 1 and an error otherwise. Different partial sums
            ' in the same currency are always an error.
            If (CDbl(tbSUMP_OZHID.Text.Trim) = CDbl(tbSUMK_OZHID.Text.Trim)) And (cmbVALK.Text.Trim <> cmbVALP.Text.Trim) AndAlso Not VK.CheckKLIR_VAL(cmbVALK.Text.Trim, cmbVALP.Text.Trim) Then 'п.2.2
                If CDbl(tbSUMP_OZHID.Text.Trim) < 1 Then
                    If Message.Question("Одинаковые значения суммы по признаку поставки 2 или 3 в валюте подтверждающего документа и суммы по признаку поставки 2 или 3 в валюте цены контракта при разных валютах.", _
                            "Продолжить выполнение операции?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then

                    Else
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbSUMP_OZHID.Focus()
                        Exit Function
                    End If
                Else
                    Check = False
                    Beep()
                    MsgBox("Одинаковые значения суммы по признаку поставки 2 или 3 в валюте подтверждающего документа и суммы по признаку поставки 2 или 3 в валюте цены контракта при разных валютах.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbSUMP_OZHID.Focus()
                    Exit Function
                End If
            End If
            If (CDbl(tbSUMP_OZHID.Text.Trim) <> CDbl(tbSUMK_OZHID.Text.Trim)) And (cmbVALP.Text.Trim = cmbVALK.Text.Trim) Then
                Beep()
                MsgBox("Разные значения суммы по признаку поставки 2 или 3 в валюте подтверждающего документа и" & vbNewLine & _
                       "суммы по признаку 2 или 3 в валюте цены контракта" & vbNewLine & _
                        "при одинаковых валютах.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbSUMP_OZHID.Focus()
                Exit Function
            End If

        End If

        ' Partial sums must be entered as a pair. A lone value in either field stops validation
        ' and focuses the missing partner.
        If tbSUMP_OZHID.Text.Trim.Length > 0 And tbSUMK_OZHID.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите значение суммы по признаку поставки 2 или 3 в валюте цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbSUMK_OZHID.Focus()
            Exit Function
        ElseIf tbSUMP_OZHID.Text.Trim.Length = 0 And tbSUMK_OZHID.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Укажите значение суммы по признаку 2 или 3 в валюте подтверждающего документа.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbSUMP_OZHID.Focus()
            Exit Function
        End If
        ' The fill-in date decides when its text is non-empty, otherwise the document date. The
        ' rules inside apply only on or after the cutoff.
        If FormatDateForEqual(IIf(tbD_PRED.Text.Length > 0, tbD_PRED.Text.Trim(), tbD_DOC.Text.Trim())) >= FormatDateForEqual("01.10.2013") Then
            ' For the listed codes with a sign starting with 2 or 3, a missing partial sum can be
            ' filled on Yes by copying the matching total. These copies do not go back through the
            ' partial-sum checks above, which already ran.
            If (tbSUMP_OZHID.Text.Trim.Length = 0 And cmbPRIZ_POST.Text.Trim.Length > 0) Then
                Select Case cmbKODD.Text.Trim
                    Case "01_3", "01_4", "02_3", "02_4", "03_3", "03_4", "04_3", "04_4", "15_3", "15_4"
                        If cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Or cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3" Then
                            If Message.Question("Не указано значение суммы по признаку поставки 2 или 3 в валюте подтверждающего документа.", "Указать значение общей суммы в валюте документа?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                                tbSUMP_OZHID.Text = tbSUMP.Text.Trim
                            Else
                                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                                tbSUMP_OZHID.Focus()
                                Exit Function
                            End If

                        End If

                End Select
            End If

            If (tbSUMK_OZHID.Text.Trim.Length = 0 And cmbKODD.Text.Trim.Length > 0 And cmbPRIZ_POST.Text.Trim.Length > 0) Then
                Select Case cmbKODD.Text.Trim
                    Case "01_3", "01_4", "02_3", "02_4", "03_3", "03_4", "04_3", "04_4", "15_3", "15_4"
                        If cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Or cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3" Then
                            If Message.Question("Не указано значение суммы по признаку поставки 2 или 3 в валюте цены контракта.", "Указать значение общей суммы в валюте цены контракта?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                                tbSUMK_OZHID.Text = tbSUMK.Text.Trim
                            Else
                                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                                tbSUMK_OZHID.Focus()
                                Exit Function
                            End If

                        End If

                End Select
            End If
            ' (x = y) = False is a plain inequality. For declaration codes 01_3 and 01_4,
            ' differing sums or differing currencies only produce a warning that the declaration
            ' columns disagree.
            If ((CDbl(tbSUMK.Text.Trim) = CDbl(tbSUMP.Text.Trim)) = False) Or (cmbVALK.Text.Trim <> cmbVALP.Text.Trim) Then
                Select Case cmbKODD.Text.Trim
                    Case "01_3", "01_4"
                        If Message.Question("Значение граф 5, 6, 7, 8 декларации на товары не совпадает.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                            TabSPR_CONFIRM.SelectedTab = TabOSNOV
                            tbSUMP.Focus()
                            Exit Function
                        End If
                End Select
            End If
            ' The length guards keep the Substring calls in range. A document date DD.MM.YYYY
            ' yields DDMMYY (day, month, last two year digits), which is compared with the six
            ' characters starting at index 9 of the declaration number. A mismatch is only a
            ' warning.
            If tbN_GTD.Text.Trim.Length >= 23 And tbD_DOC.Text.Trim.Length >= 10 Then
                Select Case cmbKODD.Text.Trim
                    Case "01_3", "01_4"
                        If tbD_DOC.Text.Trim.Substring(0, 2) + tbD_DOC.Text.Trim.Substring(3, 2) + tbD_DOC.Text.Trim.Substring(8, 2) <> tbN_GTD.Text.Trim.Substring(9, 6) Then
                            If Message.Question("Элемент 2 в регистрационном номере ДТ не соответствует Дате документа.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                                tbD_DOC.Focus()
                                Exit Function
                            End If
                        End If
                End Select
            End If
        End If
        ' This chain reports only the first incompatible flag combination. These branches do not
        ' Exit Function, but they still return False because True is only set in the final Else.
        If chkPR_911.Checked And cmbKODD.Text.Trim() <> "01_3" And cmbKODD.Text.Trim() <> "01_4" Then
            Beep()

            MsgBox("Оформление на основании 138-И пункта 9.1.1 возможно только для кодов вида документов 01_3 или 01_4.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo
            chkPR_911.Focus()
        ElseIf chkPR_134.Checked And cmbKODD.Text.Trim() <> "01_3" And cmbKODD.Text.Trim() <> "01_4" Then
            Beep()
            MsgBox("Оформление на основании 138-И пункта 13.4 возможно только для кодов вида документов 01_3 или 01_4.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo
            chkPR_134.Focus()
        ElseIf chkPR_PDT.Checked And cmbKODD.Text.Trim() <> "01_3" And cmbKODD.Text.Trim() <> "01_4" Then
            Beep()
            MsgBox("Оформление в случае предварительного декларирования товаров возможно только для кодов вида документов 01_3 или 01_4.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo
            chkPR_PDT.Focus()
        ElseIf chkPR_911.Checked And chkPR_PDT.Checked Then
            Beep()
            MsgBox("Недопустимое сочетание признаков оформления на основании 138-И пункта 9.1.1 и предварительного декларирования товаров.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo
            chkPR_911.Focus()
        Else

            ' Each of these three optional dates must not be later than gBaseDate. Each is allowed
            ' only when the 20th character of LN_PS is 1, 2, 3, 4 or 9, the country code is one of
            ' the three listed, and the document code is 02_4. Failing any one of these rejects
            ' the date.
            If tbD_VVOZ_TOV.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_VVOZ_TOV.Text.Trim()) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата ввоза товаров превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbD_VVOZ_TOV.Focus()
                    Exit Function
                ElseIf (Not (Mid(LN_PS.Text.Trim, 20, 1) = "1" Or Mid(LN_PS.Text.Trim, 20, 1) = "2" Or Mid(LN_PS.Text.Trim, 20, 1) = "3" Or Mid(LN_PS.Text.Trim, 20, 1) = "4" Or Mid(LN_PS.Text.Trim, 20, 1) = "9")) _
                       Or (Not (cmbKODS.Text.Trim = "398" Or cmbKODS.Text.Trim = "051" Or cmbKODS.Text.Trim = "417")) _
                       Or (Not (cmbKODD.Text.Trim = "02_4")) Then
                    Beep()
                    MsgBox("Дата ввоза товаров указывается, если:" & vbNewLine & _
                          "- ПС внешнеторговый;" & vbNewLine & _
                          "- ввоз товаров осуществляется с территории Республики Казахстан, Республики Армения или Киргизской Республики;" & vbNewLine & _
                          "- код вида документа 02_4", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbD_VVOZ_TOV.Focus()
                    Exit Function
                End If
            End If
            If tbD_PRED_TAX.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_PRED_TAX.Text.Trim()) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата представления заявления о ввозе товаров в налоговый орган превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbD_PRED_TAX.Focus()
                    Exit Function
                ElseIf (Not (Mid(LN_PS.Text.Trim, 20, 1) = "1" Or Mid(LN_PS.Text.Trim, 20, 1) = "2" Or Mid(LN_PS.Text.Trim, 20, 1) = "3" Or Mid(LN_PS.Text.Trim, 20, 1) = "4" Or Mid(LN_PS.Text.Trim, 20, 1) = "9")) _
                       Or (Not (cmbKODS.Text.Trim = "398" Or cmbKODS.Text.Trim = "051" Or cmbKODS.Text.Trim = "417")) _
                       Or (Not (cmbKODD.Text.Trim = "02_4")) Then
                    Beep()
                    MsgBox("Дата представления заявления о ввозе товаров в налоговый орган указывается, если:" & vbNewLine & _
                          "- ПС внешнеторговый;" & vbNewLine & _
                          "- ввоз товаров осуществляется с территории Республики Казахстан, Республики Армения или Киргизской Республики;" & vbNewLine & _
                          "- код вида документа 02_4", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbD_PRED_TAX.Focus()
                    Exit Function

                End If
            End If
            If tbD_TAX.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_TAX.Text.Trim()) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата уплаты косвенных налогов превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbD_TAX.Focus()
                    Exit Function
                ElseIf (Not (Mid(LN_PS.Text.Trim, 20, 1) = "1" Or Mid(LN_PS.Text.Trim, 20, 1) = "2" Or Mid(LN_PS.Text.Trim, 20, 1) = "3" Or Mid(LN_PS.Text.Trim, 20, 1) = "4" Or Mid(LN_PS.Text.Trim, 20, 1) = "9")) _
                       Or (Not (cmbKODS.Text.Trim = "398" Or cmbKODS.Text.Trim = "051" Or cmbKODS.Text.Trim = "417")) _
                       Or (Not (cmbKODD.Text.Trim = "02_4")) Then
                    Beep()
                    MsgBox("Дата уплаты косвенных налогов указывается, если:" & vbNewLine & _
                          "- ПС внешнеторговый;" & vbNewLine & _
                          "- ввоз товаров осуществляется с территории Республики Казахстан, Республики Армения или Киргизской Республики;" & vbNewLine & _
                          "- код вида документа 02_4", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbD_TAX.Focus()
                    Exit Function
                End If
            End If
            ' The statistical form date must not be later than gBaseDate and is accepted only with
            ' document code 02_3 or 02_4.
            If tbD_PRED_STAT.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_PRED_STAT.Text.Trim()) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата представления статистической формы учёта перемещения товаров превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbD_PRED_STAT.Focus()
                    Exit Function
                ElseIf (cmbKODD.Text.Trim() <> "02_3" AndAlso cmbKODD.Text.Trim() <> "02_4") Then
                    Beep()
                    MsgBox("Дата представления статистической формы учёта перемещения товаров указывается только для кодов вида документов 02_3 или 02_4.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbD_PRED_STAT.Focus()
                    Exit Function
                End If
            End If
            '[i] 14/12/2016 ПЗ № 321
            If chkPR_PDT.Checked AndAlso tbPRIM_VBK_GR12.Text.Trim.Length = 0 AndAlso chkPR_NOT_CALC.Checked = False Then
                If Message.Question("При предварительном декларировании товаров и отсутствии информации о загрузке из ФТС России необходима установка признака ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК""." & vbNewLine & vbNewLine & _
                                   "В случае ввода СПД по ДТ, загруженной из ФТС России, воспользуйтесь соответствующим функционалом выбора ДТ из списка загруженных (для ввода корректирующей СПД сбросьте признак ""Не показывать ДТ, включенные в справку о подтверждающих документах"").", _
                                   "Продолжить добавление СПД с установленным признаком ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК""?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    chkPR_NOT_CALC.Focus()
                    Exit Function
                Else
                    chkPR_NOT_CALC.Checked = True
                End If
            End If
            '[!] KM_202
            If tbVEKSEL.Text.Trim.Length = 0 And _
                tbD_DOC.Text.Trim.Length > 0 And _
                (cmbKODD.Text.Trim = "10_3" Or cmbKODD.Text.Trim = "10_4") AndAlso _
                FormatDateForEqual(tbD_DOC.Text.Trim()) >= FormatDateForEqual("23.02.2015") Then
                If Message.Question("Не указана Информация о ценной бумаге (векселе) в Примечании для ВБК и СПД.", "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    btnVEKSEL_Info.Focus()
                    Exit Function
                End If
            End If
            ' The processing/repair flag is limited to codes 01_3 and 01_4. Unlike the flag chain
            ' above, this rule exits explicitly.
            If chkPR_PERERAB.Checked And cmbKODD.Text.Trim() <> "01_3" And cmbKODD.Text.Trim() <> "01_4" Then
                Beep()
                MsgBox("Признак продукта переработки или ремонта оборудования возможно указать только для кодов вида документов 01_3 или 01_4.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                chkPR_PERERAB.Focus()
                Exit Function
            End If

            ' This is reached only when no rule above exited or fell into an earlier branch of the
            ' flag-compatibility chain.
            Check = True
        End If


    End Function
End Class

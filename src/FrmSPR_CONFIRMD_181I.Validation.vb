' Validates every input on the confirmation-document form before it is saved, and returns True
' only when all checks pass. Check tests the fields in a fixed order: certificate number and
' dates, sequence number and document date, correction fields, sums and currencies, signatories,
' receipt type and its sums, then flags and extra dates. It stops at the first hard error, showing
' a message and moving focus, and switching to the owning tab for most fields. Some rules ask a
' Yes/No question instead, and answering Yes continues. It calls Check_F1_VBK_R7_2_1_PRIZ and
' Check_D_OZHID_D_END from the input-controls part of the class, so it uses the same form fields
' and database state as they do.
Partial Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only if the whole chain of checks runs to its last line. Some Yes answers also
    ''' change the form on the way: they fill the declaration number, copy a total into a partial
    ''' sum, or set the not-calc flag.
    ''' </summary>
    Private Function Check() As Boolean
        ' The result starts as False, so each Exit Function below returns False without setting it
        ' again.
        Check = False
        ' The certificate number is required and must be a positive integer after trimming.
        If Len(Trim(tbNumberSpravki.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует номер справки о подтверждающих документах.", vbExclamation, Me.Text)
            tbNumberSpravki.Focus()
            Exit Function
        Else
            Try
                ' CInt rounds a fractional value instead of rejecting it, so "1.5" passes as 2
                ' while "0.4" becomes 0 and fails. Text that is not a number, or that overflows
                ' Integer, throws and is handled by the Catch below.
                If CInt(tbNumberSpravki.Text.Trim) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение номера справки.", vbExclamation, Me.Text)
                    tbNumberSpravki.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение номера справки", vbExclamation, Me.Text)
                tbNumberSpravki.Focus()
                Exit Function
            End Try
        End If
        ' This runs only when a passport is selected. The helper returns False only for a passport
        ' whose F1_VBK_R7_2_1_PRIZ field is set, and the user may still continue by answering Yes.
        If _ps_id <> 0 Then
            If Check_F1_VBK_R7_2_1_PRIZ() = False Then
                If BCCAS.Message.Question("Внимание!" & vbNewLine & "Справка ссылается на контракт, указанный в пункте 8.5 Инструкции Банка России № 181-И. Резидент не должен представлять в банк справку о подтверждающих документах и подтверждающие документы. Раздел III ВБК не заполняется.", "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then Exit Function
            End If
        End If
        ' The fill date is required. It may not be after the base date from Common.gBaseDate, and
        ' it may not be before the fixed lower bound.
        If Len(tbD_PRED.Text.Trim) = 0 Then
            Beep()
            MsgBox("Некорректное значение даты.", vbExclamation, Me.Text)
            tbD_PRED.Focus()
            Exit Function
        End If
        ' Dates are compared as the strings returned by FormatDateForEqual. The comparison with an
        ' eight-digit literal below depends on those strings being year-first, so that text order
        ' matches date order.
        If Common.FormatDateForEqual(tbD_PRED.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата справки превышает текущую дату.", vbExclamation, Me.Text)
            tbD_PRED.Focus()
            Exit Function
        End If
        If Common.FormatDateForEqual(tbD_PRED.Text.Trim) < "20040615" Then
            Beep()
            MsgBox("Дата справки меньше 15.06.2004 .", vbExclamation, Me.Text)
            tbD_PRED.Focus()
            Exit Function
        End If
        ' The bank submission date is optional. When it is given, it may not be in the future, it
        ' may not be earlier than the fill date, and it may not be earlier than the instruction's
        ' effective date.
        If Len(tbD_PRED_BANK.Text.Trim) > 0 Then
            If Common.FormatDateForEqual(tbD_PRED_BANK.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата превышает текущую дату.", vbExclamation, Me.Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            End If
            If Common.FormatDateForEqual(tbD_PRED_BANK.Text.Trim) < Common.FormatDateForEqual(tbD_PRED.Text.Trim) Then
                Beep()
                MsgBox("Дата заполнения справки превышает дату представления справки в Банк.", vbExclamation, Me.Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            End If
            If Common.FormatDateForEqual(tbD_PRED_BANK.Text.Trim) < Common.FormatDateForEqual("01.03.2018") Then
                Beep()
                MsgBox("Дата представления в Банк СПД по форме Инструкции № 181-И не может быть меньше 01.03.2018 - даты вступления в силу Инструкции № 181-И.", vbExclamation, Me.Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            End If
        End If
        ' An acceptance date is allowed only together with a submission date. It may not be after
        ' the base date and may not be earlier than the submission date.
        If Len(tbD_ACCEPT.Text.Trim) > 0 Then
            If tbD_PRED_BANK.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Дата принятия справки заполняется в том случае, если заполнена Дата представления справки в Банк.", vbExclamation, Me.Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            ElseIf Common.FormatDateForEqual(tbD_ACCEPT.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата принятия Банком Справки о подтверждающих документах превышает текущую дату.", vbExclamation, Me.Text)
                tbD_ACCEPT.Focus()
                Exit Function
            End If
            ' The earlier branch has already ensured that the submission date is filled, so it is
            ' the date the acceptance date is compared against here.
            If Common.FormatDateForEqual(tbD_ACCEPT.Text.Trim) < Common.FormatDateForEqual(IIf(tbD_PRED_BANK.Text.Trim.Length = 0, tbD_PRED.Text.Trim, tbD_PRED_BANK.Text.Trim)) Then
                Beep()
                MsgBox(IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "Дата Справки о подтверждающих документах в Банк", "Дата представления Справки о подтверждающих документах в Банк") & " превышает дату принятия Банком Справки о подтверждающих документах.", vbExclamation, Me.Text)
                tbD_ACCEPT.Focus()
                Exit Function
            End If
        End If

        ' The sequence number is required and must convert to a positive integer, with the same
        ' rounding and Catch behaviour as the certificate number.
        If Len(Trim(tbNPP.Text)) > 0 Then
            Try
                If CInt(tbNPP.Text.Trim) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение номера п/п", vbExclamation, Me.Text)
                    tbNPP.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение номера п/п", vbExclamation, Me.Text)
                tbNPP.Focus()
                Exit Function
            End Try
        Else
            Beep()
            MsgBox("Отсутствует номер п/п.", vbExclamation, Me.Text)
            tbNPP.Focus()
            Exit Function
        End If
        ' The document date is required and may not be after the base date. These errors also
        ' switch to the main tab, so the focused field is visible.
        If Len(Trim(tbD_DOC.Text)) = 0 Then
            Beep()
            MsgBox("Некорректное значение даты.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbD_DOC.Focus()
            Exit Function
        End If
        If Common.FormatDateForEqual(tbD_DOC.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата документа д.б. не больше текущей даты.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbD_DOC.Focus()
            Exit Function
        End If

        ' For a normal row, the document date may not be after the certificate fill date. For a
        ' correction row, that rule is skipped, and a missing correction-basis date only asks for
        ' confirmation.
        If chkKOR.Checked = False Then
            If Common.FormatDateForEqual(tbD_DOC.Text.Trim) > Common.FormatDateForEqual(tbD_PRED.Text.Trim) Then
                Beep()
                MsgBox("Дата оформления подтверждающего  документа превышает дату заполнения справки.", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbD_DOC.Focus()
                Exit Function
            End If
        ElseIf chkKOR.Checked = True And tbD_IZM_FOR_KOR.Text.Trim.Length = 0 Then
            If BCCAS.Message.Question("Отсутствует Дата документа-основания корректировки ПД.", "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbD_IZM_FOR_KOR.Focus()
                Exit Function
            End If
        End If
        ' The correction-basis date, when given, may not be after the base date. If it is earlier
        ' than the document date, the user is asked whether to continue.
        If Common.FormatDateForEqual(tbD_IZM_FOR_KOR.Text.Trim()) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата документа-основания корректировки ПД больше текущей даты.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbD_IZM_FOR_KOR.Focus()
            Exit Function
        End If
        If tbD_IZM_FOR_KOR.Text.Trim.Length > 0 And tbD_DOC.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_IZM_FOR_KOR.Text.Trim) < Common.FormatDateForEqual(tbD_DOC.Text.Trim) Then
            If BCCAS.Message.Question("Дата документа-основания корректировки ПД меньше Даты документа.", "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbD_IZM_FOR_KOR.Focus()
                Exit Function
            End If
        End If

        ' An empty declaration number can be filled with a placeholder value if the user agrees.
        ' Declining sends focus back to the field.
        If tbN_GTD.Text.Trim.Length = 0 Then
            If BCCAS.Message.Question("Не указан номер ПД. Указать ""БН""?", Me.Text, True) = System.Windows.Forms.DialogResult.Yes Then
                tbN_GTD.Text = "БН"
            Else
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbN_GTD.Focus()
                Exit Function
            End If
        End If
        CheckPrimVBK()
        ' The number format rule applies only to document codes 01_3 and 01_4, when neither of the
        ' two instruction-point flags is set and the document date is on or after the cutoff. A
        ' False result from VK.CheckND then rejects the form.
        If cmbKODD.Text.Trim = "01_3" Or cmbKODD.Text.Trim = "01_4" Then
            If chkPR_911.Checked = False Then
                If chkPR_134.Checked = False Then
                    If Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("01.10.2013") Then
                        If VK.CheckND(tbN_GTD.Text.Trim) = False Then
                            BCCAS.Message.Information("Некорректный формат номера декларации на товары (при оформлении не на основании пунктов 8.1.1, 11.3 Инструкции Банка России № 181-И).", "", Me.Text)
                            TabSPR_CONFIRM.SelectedTab = TabOSNOV
                            tbN_GTD.Focus()
                            Exit Function
                        End If
                    End If
                End If
            End If
        End If
        ' The document code and both currencies are required. An empty name combo next to a filled
        ' code combo is reported as a code that is not in the reference list.
        If Len(Trim(cmbKODD.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код вида документа.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            cmbKODD.Focus()
            Exit Function
        End If
        If Len(Trim(cmbVALP.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты документа.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            cmbVALP.Focus()
            Exit Function
        End If
        If Len(Trim(cmbNameVALP.Text)) = 0 Then
            Beep()
            MsgBox("Код валюты документа отсутствует в справочнике.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            cmbVALP.Focus()
            Exit Function
        End If
        ' The document sum is required. A negative sum is rejected. Zero is also rejected when
        ' receipt type 2 or 3 is selected at an index above 0, or when the 20th character of the
        ' contract text is 5 or 6.
        If tbSUMP.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует сумма подтверждающего документа.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbSUMP.Focus()
            Exit Function
        Else
            Try
                ' Comparing Text with a number converts the text. Text that cannot be converted
                ' throws, and so does a contract text shorter than 20 characters in the Substring
                ' calls, and both land in the Catch with the same message.
                If tbSUMP.Text < 0 Or (tbSUMP.Text = 0 AndAlso _
                                       ((cmbPRIZ_POST.SelectedIndex > 0 AndAlso ((cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2") Or (cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3"))) Or ((cmbUK.Text.Substring(19, 1) = "5") Or (cmbUK.Text.Substring(19, 1) = "6")))) Then
                    Beep()
                    MsgBox("Некорректное значение суммы подтверждающего документа.", vbExclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbSUMP.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы подтверждающего документа.", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbSUMP.Focus()
                Exit Function
            End Try
        End If
        If Len(Trim(cmbVALK.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты цены контракта.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            cmbVALK.Focus()
            Exit Function
        End If
        If Len(Trim(cmbNameVALK.Text)) = 0 Then
            Beep()
            MsgBox("Код валюты документа отсутствует в справочнике.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            cmbVALK.Focus()
            Exit Function
        End If
        ' The contract-currency sum is validated the same way as the document sum, including the
        ' zero rule for receipt types 2 and 3 and contract forms 5 and 6.
        If Len(Trim(tbSUMK.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует сумма подтверждающего документа в валюте цены контракта.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbSUMK.Focus()
            Exit Function
        Else
            Try
                If tbSUMK.Text < 0 Or (tbSUMK.Text = 0 AndAlso _
                                       (((cmbPRIZ_POST.SelectedIndex > 0 AndAlso ((cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2") Or (cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3"))) Or ((cmbUK.Text.Substring(19, 1) = "5") Or (cmbUK.Text.Substring(19, 1) = "6"))))) Then
                    Beep()
                    MsgBox("Некорректное значение суммы подтверждающего документа в валюте цены контракта.", vbExclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbSUMK.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы подтверждающего документа в валюте цены контракта.", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbSUMK.Focus()
                Exit Function
            End Try
            ' Equal non-zero sums in two different currencies are suspicious unless
            ' VK.CheckKLIR_VAL returns True for the pair. A sum of 1 or more is rejected, and a
            ' sum below 1 only asks. For example, 0.5 and 0.5 ask, while 100 and 100 are rejected.
            If (tbSUMK.Text.Trim <> 0 AndAlso CDbl(tbSUMK.Text.Trim) = CDbl(tbSUMP.Text.Trim)) And _
                cmbVALK.Text.Trim <> cmbVALP.Text.Trim AndAlso VK.CheckKLIR_VAL(cmbVALK.Text.Trim, cmbVALP.Text.Trim) = False Then
                If tbSUMP.Text.Trim >= 1 Then
                    Check = False
                    Beep()
                    MsgBox("Одинаковые значения суммы подтверждающего документа в валюте подтверждающего документа и в валюте цены контракта при разных валютах.", vbExclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbSUMP.Focus()
                    Exit Function
                Else
                    If BCCAS.Message.Question("Одинаковые значения суммы подтверждающего документа в валюте подтверждающего документа и в валюте цены контракта при разных валютах.", "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbSUMP.Focus()
                        Exit Function
                    End If
                End If

            End If
            ' With the same currency on both sides, the two sums must be equal. For example, 100
            ' USD and 100 USD pass, while 100 and 99 are rejected.
            If CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim) And _
                cmbVALP.Text.Trim = cmbVALK.Text.Trim Then
                Beep()
                MsgBox("Разные значения суммы подтверждающего документа" & vbNewLine & _
                       "в валюте подтверждающего документа" & vbNewLine & _
                       "и в валюте цены контракта при одинаковых валютах.", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbSUMP.Focus()
                Exit Function
            ElseIf (tbSUMK.Text.Trim = 0 Or tbSUMP.Text.Trim = 0) AndAlso CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim) Then
                Beep()
                MsgBox("Разные значения суммы подтверждающего документа" & vbNewLine & _
                       "в валюте подтверждающего документа и в валюте цены контракта" & vbNewLine & _
                       "при указании нулевого значения в одной из сумм.", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbSUMP.Focus()
                Exit Function
            End If
        End If

        ' The correction number is optional. When it is filled, it must convert to a positive
        ' integer.
        If tbN_KOR.Text.Trim.Length > 0 Then
            Try
                If CInt(tbN_KOR.Text.Trim) <= 0 Then
                    BCCAS.Message.Information("Некорректное значение порядкового номера корректировки.", "", Me.Text)
                    tbN_KOR.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                BCCAS.Message.Information("Некорректное значение порядкового номера корректировки.", "", Me.Text)
                tbN_KOR.Focus()
                Exit Function
            End Try
        End If


        ' A correction row needs the fill date of the earlier certificate. That date may not be
        ' later than this certificate's fill date or its bank submission date, where those are
        ' filled.
        If chkKOR.Checked AndAlso tbD_SPR_PREV.Text.Length = 0 Then
            BCCAS.Message.Information("Для корректирующей строки необходимо указать дату заполнения СПД, ранее принятой банком УК.", Me.Text)
            tbD_SPR_PREV.Focus() : Exit Function
        End If
        If tbD_SPR_PREV.Text.Length > 0 Then
            If tbD_PRED.Text.Length > 0 AndAlso Common.FormatDateForEqual(tbD_SPR_PREV.Text) > Common.FormatDateForEqual(tbD_PRED.Text) Then
                BCCAS.Message.Information("Дата заполнения СПД, ранее принятой банком УК (признак корректировки) превышает дату заполнения справки.", Me.Text)
                tbD_SPR_PREV.Focus() : Exit Function
            End If
            If tbD_PRED_BANK.Text.Length > 0 AndAlso Common.FormatDateForEqual(tbD_SPR_PREV.Text) > Common.FormatDateForEqual(tbD_PRED_BANK.Text) Then
                BCCAS.Message.Information("Дата заполнения СПД, ранее принятой банком УК (признак корректировки) превышает дату представления справки в Банк.", Me.Text)
                tbD_SPR_PREV.Focus() : Exit Function
            End If
        End If

        ' A correction row without a correction number is allowed only after the user confirms.
        If chkKOR.Checked AndAlso tbN_KOR.Text.Length = 0 Then
            If BCCAS.Message.Question("Для корректного формирования ВБК в информации строки с признаком корректировки следует указать порядковый номер корректировки.", "Продолжить выполнение операции?", True) <> System.Windows.Forms.DialogResult.Yes Then
                tbN_KOR.Focus() : Exit Function
            End If
        End If

        ' For each client signatory, a position without a name is rejected. For the bank
        ' signatory, the name and the position must be filled together or both left empty. These
        ' errors leave the current tab and focus unchanged.
        If cmbFIOUpolnomR1.Text.Trim.Length = 0 And tbDOLUpolnomR1.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. уполномоченного лица клиента с правом первой подписи.", vbExclamation, Me.Text)
            Exit Function
        End If
        If cmbFIOUpolnomR2.Text.Trim.Length = 0 And tbDOLUpolnomR2.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. уполномоченного лица клиента с правом второй подписи.", vbExclamation, Me.Text)
            Exit Function
        End If
        If cmbFIOUpolnomB.Text.Trim.Length > 0 And tbDOLUpolnomB.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует должность уполномоченного лица Банка.", vbExclamation, Me.Text)
            Exit Function
        End If
        If cmbFIOUpolnomB.Text.Trim.Length = 0 And tbDOLUpolnomB.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. уполномоченного лица Банка.", vbExclamation, Me.Text)
            Exit Function
        End If

        ' The receipt type is required for these document codes. It is not required when the
        ' section is III.II and the not-saldo flag is checked.
        Select Case cmbKODD.Text.Trim
            Case "01_3", "01_4", "02_3", "02_4", "03_3", "03_4", "04_3", "04_4", "15_3", "15_4"
                If cmbPRIZ_POST.Text.Trim.Length = 0 And (tbPR_N_RAZDEL_VBK.Text.Trim <> "III.II" Or (tbPR_N_RAZDEL_VBK.Text.Trim = "III.II" And chkPR_NOT_SALDO.Checked = False)) Then
                    Beep()
                    MsgBox("Отсутствует Признак поставки.", vbExclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV : cmbPRIZ_POST.Focus() : Exit Function
                End If
        End Select

        ' Receipt type 2 requires the expected date. The expected date may not be earlier than the
        ' document date.
        If cmbPRIZ_POST.Text.Trim.Length > 0 AndAlso cmbPRIZ_POST.Text.Length > 0 AndAlso cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" AndAlso tbD_OZHID.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Ожидаемый срок получения от нерезидента денежных средств.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV : tbD_OZHID.Focus() : Exit Function
        End If
        If tbD_OZHID.Text.Trim.Length > 0 And tbD_DOC.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_OZHID.Text.Trim) < Common.FormatDateForEqual(tbD_DOC.Text.Trim) Then
            Beep()
            MsgBox("Ожидаемый срок раньше Даты документа.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV : tbD_OZHID.Focus() : Exit Function
        End If
        Dim parErr As String
        ' The database term check runs only when the row counts in calculations. parErr receives
        ' the end date for the message. If the helper has already shown its own error, this
        ' message appears as well.
        If tbD_OZHID.Text.Trim.Length > 0 And chkPR_NOT_CALC.Checked = False Then
            parErr = ""
            If Check_D_OZHID_D_END(parErr) = False Then
                Beep()
                MsgBox("Ожидаемый срок превышает дату завершения исполнения обязательств " & parErr & ".", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV : tbD_OZHID.Focus() : Exit Function
            End If
        End If
        ' Document codes 02_3 and 02_4 require a country code.
        Select Case cmbKODD.Text.Trim
            Case "02_3", "02_4"
                If cmbKODS.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует Код страны грузоотправителя (грузополучателя).", vbExclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV : cmbKODS.Focus() : Exit Function
                End If
        End Select


        ' The type 2 or 3 partial sums, when given, must be numbers greater than zero. Text that
        ' cannot be converted is caught and gets the same message.
        If tbSUMP_OZHID.Text.Trim.Length > 0 Then
            Try
                If tbSUMP_OZHID.Text <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы по признаку 2 или 3 в валюте документа.", vbExclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV : tbSUMP_OZHID.Focus() : Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы по признаку 2 или 3 в валюте документа.", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV : tbSUMP_OZHID.Focus() : Exit Function
            End Try
        End If
        If tbSUMK_OZHID.Text.Trim.Length > 0 Then
            Try
                If tbSUMK_OZHID.Text <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы по признаку поставки 2 или 3 в валюте цены контракта.", vbExclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV : tbSUMK_OZHID.Focus() : Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы по признаку поставки 2 или 3 в валюте цены контракта.", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV : tbSUMK_OZHID.Focus() : Exit Function
            End Try
        End If
        ' Each partial sum may not exceed its total in the same currency. For example, a partial
        ' of 150 against a total of 100 is rejected.
        If tbSUMK_OZHID.Text.Trim.Length > 0 AndAlso CDbl(tbSUMK_OZHID.Text.Trim) > CDbl(tbSUMK.Text.Trim) Then
            Beep()
            MsgBox("Сумма в валюте цены контракта по признаку поставки 2 или 3 превышает общую сумму в валюте цены контракта.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV : tbSUMK_OZHID.Focus() : Exit Function
        End If
        If tbSUMP_OZHID.Text.Trim.Length > 0 AndAlso CDbl(tbSUMP_OZHID.Text.Trim) > CDbl(tbSUMP.Text.Trim) Then
            Beep()
            MsgBox("Сумма в валюте документа по признаку поставки 2 или 3 превышает общую сумму в валюте документа.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV : tbSUMP_OZHID.Focus() : Exit Function
        End If
        ' The two partial sums must split their totals by the same factor when rounded to two
        ' decimals, and a mismatch only asks. For example, totals 1000 and 900 with partials 500
        ' and 300 give 2.00 and 3.00, so the question is shown.
        If tbSUMP_OZHID.Text.Trim.Length > 0 And tbSUMK_OZHID.Text.Trim.Length > 0 Then
            If CDec(tbSUMP_OZHID.Text) > 0 And CDec(tbSUMK_OZHID.Text) > 0 Then
                If (CDec(tbSUMP.Text) / CDec(tbSUMP_OZHID.Text)).ToString("N2") <> (CDec(tbSUMK.Text) / CDec(tbSUMK_OZHID.Text)).ToString("N2") Then
                    If BCCAS.Message.Question("Соотношение общей суммы в валюте подтверждающего документа и суммы в валюте цены контракта не соответствует соотношению суммы по признаку поставки 2 или 3 в валюте документа и суммы по признаку поставки 2 или 3 в валюте цены контракта.", "Продолжить?", Me.Text, True) = System.Windows.Forms.DialogResult.No Then
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbSUMP_OZHID.Focus()
                        Exit Function
                    End If
                End If
            End If
            ' These are the same equal-sum and same-currency rules that were applied to the
            ' totals, now applied to the partial sums, with 1 as the threshold between a hard
            ' error and a question.
            If CDbl(tbSUMP_OZHID.Text.Trim) = CDbl(tbSUMK_OZHID.Text.Trim) And _
                cmbVALK.Text.Trim <> cmbVALP.Text.Trim AndAlso VK.CheckKLIR_VAL(cmbVALK.Text.Trim, cmbVALP.Text.Trim) = False Then
                If tbSUMP_OZHID.Text.Trim >= 1 Then
                    Check = False
                    Beep()
                    MsgBox("Одинаковые значения суммы по признаку поставки 2 или 3 в валюте подтверждающего документа и суммы по признаку поставки 2 или 3 в валюте цены контракта при разных валютах.", vbExclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV : tbSUMP_OZHID.Focus() : Exit Function
                Else
                    If BCCAS.Message.Question("Одинаковые значения суммы по признаку поставки 2 или 3 в валюте подтверждающего документа и суммы по признаку поставки 2 или 3 в валюте цены контракта при разных валютах.", "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV : tbSUMP_OZHID.Focus() : Exit Function
                    End If
                End If
            End If
            If CDbl(tbSUMP_OZHID.Text.Trim) <> CDbl(tbSUMK_OZHID.Text.Trim) And cmbVALP.Text.Trim = cmbVALK.Text.Trim Then
                Beep()
                MsgBox("Разные значения суммы по признаку поставки 2 или 3 в валюте подтверждающего документа и" & vbNewLine & _
                       "суммы по признаку 2 или 3 в валюте цены контракта" & vbNewLine & _
                       "при одинаковых валютах.", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV : tbSUMP_OZHID.Focus() : Exit Function
            End If
        ElseIf tbSUMP_OZHID.Text.Trim.Length > 0 And tbSUMK_OZHID.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите значение суммы по признаку поставки 2 или 3 в валюте цены контракта.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV : tbSUMK_OZHID.Focus() : Exit Function
        ElseIf tbSUMP_OZHID.Text.Trim.Length = 0 And tbSUMK_OZHID.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Укажите значение суммы по признаку 2 или 3 в валюте подтверждающего документа.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV : tbSUMP_OZHID.Focus() : Exit Function
        End If
        ' The following rules apply only when the fill date is on or after the cutoff. If the fill
        ' date is empty, the document date is used instead.
        If Common.FormatDateForEqual(IIf(tbD_PRED.Text.Length > 0, tbD_PRED.Text.Trim, tbD_DOC.Text.Trim)) >= Common.FormatDateForEqual("01.10.2013") Then
            ' For the listed codes with receipt type 2 or 3, a missing partial sum can be set to
            ' the full total if the user agrees. The partial-sum checks above have already run, so
            ' this copied value is not checked again.
            If tbSUMP_OZHID.Text.Trim.Length = 0 And cmbPRIZ_POST.Text.Trim.Length > 0 Then
                Select Case cmbKODD.Text.Trim
                    Case "01_3", "01_4", "02_3", "02_4", "03_3", "03_4", "04_3", "04_4", "15_3", "15_4"
                        If cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Or cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3" Then
                            If BCCAS.Message.Question("Не указано значение суммы по признаку поставки 2 или 3 в валюте подтверждающего документа.", "Указать значение общей суммы в валюте документа?", Me.Text, True) = System.Windows.Forms.DialogResult.Yes Then
                                tbSUMP_OZHID.Text = tbSUMP.Text.Trim()
                            Else
                                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                                tbSUMP_OZHID.Focus() : Exit Function
                            End If
                        End If
                End Select
            End If
            If tbSUMK_OZHID.Text.Trim.Length = 0 And cmbKODD.Text.Trim.Length > 0 And cmbPRIZ_POST.Text.Trim.Length > 0 Then
                Select Case cmbKODD.Text.Trim
                    Case "01_3", "01_4", "02_3", "02_4", "03_3", "03_4", "04_3", "04_4", "15_3", "15_4"
                        If cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Or cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3" Then
                            If BCCAS.Message.Question("Не указано значение суммы по признаку поставки 2 или 3 в валюте цены контракта.", "Указать значение общей суммы в валюте цены контракта?", Me.Text, True) = System.Windows.Forms.DialogResult.Yes Then
                                tbSUMK_OZHID.Text = tbSUMK.Text.Trim()
                            Else
                                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                                tbSUMK_OZHID.Focus() : Exit Function
                            End If
                        End If
                End Select
            End If
            ' For declaration codes 01_3 and 01_4, differing totals or differing currencies ask
            ' for confirmation instead of failing.
            If CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim) Or cmbVALK.Text.Trim <> cmbVALP.Text.Trim Then
                Select Case cmbKODD.Text.Trim
                    Case "01_3", "01_4"
                        If BCCAS.Message.Question("Значение граф 5, 6, 7, 8 декларации на товары не совпадает.", "Продолжить?", Me.Text, True) = System.Windows.Forms.DialogResult.No Then
                            TabSPR_CONFIRM.SelectedTab = TabOSNOV
                            tbSUMP.Focus() : Exit Function
                        End If
                End Select
            End If
            ' The date part of the declaration number is checked. The code builds ddMMyy from the
            ' document date and compares it with characters 10 to 15 of the number. For example,
            ' the text "05.03.2019" gives "050319".
            If tbN_GTD.Text.Trim.Length >= 23 And tbD_DOC.Text.Trim.Length >= 10 Then
                Select Case cmbKODD.Text.Trim
                    Case "01_3", "01_4"
                        If tbD_DOC.Text.Trim.Substring(0, 2) & tbD_DOC.Text.Trim.Substring(3, 2) & tbD_DOC.Text.Trim.Substring(8, 2) <> tbN_GTD.Text.Trim.Substring(9, 6) Then
                            If BCCAS.Message.Question("Элемент 2 в регистрационном номере ДТ не соответствует Дате документа.", "Продолжить?", Me.Text, True) = System.Windows.Forms.DialogResult.No Then
                                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                                tbD_DOC.Focus() : Exit Function
                            End If
                        End If
                End Select
            End If
        End If

        ' The 8.1.1, 11.3, preliminary-declaration and customs-letter flags are allowed only with
        ' document codes 01_3 and 01_4. These errors switch to the additional-info tab.
        If chkPR_911.Checked And cmbKODD.Text.Trim <> "01_3" And cmbKODD.Text.Trim <> "01_4" Then
            Beep()
            MsgBox("Оформление на основании 181-И пункта 8.1.1 возможно только для кодов вида документов 01_3 или 01_4.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo : chkPR_911.Focus() : Exit Function
        End If
        If chkPR_134.Checked And cmbKODD.Text.Trim <> "01_3" And cmbKODD.Text.Trim <> "01_4" Then
            Beep()
            MsgBox("Оформление на основании 181-И пункта 11.3 возможно только для кодов вида документов 01_3 или 01_4.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo : chkPR_134.Focus() : Exit Function
        End If
        If chkPR_PDT.Checked And cmbKODD.Text.Trim <> "01_3" And cmbKODD.Text.Trim <> "01_4" Then
            Beep()
            MsgBox("Оформление в случае предварительного декларирования товаров возможно только для кодов вида документов 01_3 или 01_4.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo : chkPR_PDT.Focus() : Exit Function
        End If
        ' The customs-letter flag cannot be combined with the 8.1.1 or 11.3 flags and needs both a
        ' letter number and a letter date. If both flags are set, the message names 8.1.1.
        If chkPR_FTS_LETTER.Checked Then
            If cmbKODD.Text.Trim <> "01_3" And cmbKODD.Text.Trim <> "01_4" Then
                Beep()
                MsgBox("Ввод на основании письма из ФТС России возможен только для кодов вида документов 01_3 или 01_4.", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo : chkPR_FTS_LETTER.Focus() : Exit Function
            End If
            If chkPR_134.Checked Or chkPR_911.Checked Then
                Beep()
                MsgBox("Недопустимое сочетание ввода на основании письма из ФТС России и признака оформления на основании " + If(chkPR_911.Checked, "181-И пункта 8.1.1", "181-И пункта 11.3") + ".", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo : chkPR_FTS_LETTER.Focus() : Exit Function
            End If
            If tbFTS_LETTER_NUMBER.Text.Length = 0 Then
                Beep()
                MsgBox("Укажите номер письма из ФТС России.", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo : tbFTS_LETTER_NUMBER.Focus() : Exit Function
            End If
            If tbFTS_LETTER_DATE.Text.Length = 0 Then
                Beep()
                MsgBox("Укажите дату письма из ФТС России.", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo : tbFTS_LETTER_DATE.Focus() : Exit Function
            End If
        End If
        ' The 8.1.1 flag and the preliminary-declaration flag may not both be set.
        If chkPR_911.Checked And chkPR_PDT.Checked Then
            Beep()
            MsgBox("Недопустимое сочетание признаков оформления на основании 181-И пункта 8.1.1 и предварительного декларирования товаров.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo : chkPR_911.Focus() : Exit Function
        End If
        ' The import date may not be in the future. It is allowed only when the 20th character of
        ' the trimmed contract text is 1, 2, 3, 4 or 9, the country is one of the three listed
        ' codes, and the document code is 02_4.
        If tbD_VVOZ_TOV.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_VVOZ_TOV.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата ввоза товаров превышает текущую дату.", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo : tbD_VVOZ_TOV.Focus() : Exit Function
            End If
            ' Mid is 1-based, so position 20 is the same character that Substring(19, 1) reads
            ' elsewhere. For a shorter contract text, Mid returns an empty string instead of
            ' throwing, so the condition fails and the date is rejected.
            If (Mid(cmbUK.Text.Trim, 20, 1) = "1" Or Mid(cmbUK.Text.Trim, 20, 1) = "2" Or Mid(cmbUK.Text.Trim, 20, 1) = "3" Or Mid(cmbUK.Text.Trim, 20, 1) = "4" Or Mid(cmbUK.Text.Trim, 20, 1) = "9") = False Or (cmbKODS.Text.Trim = "398" Or cmbKODS.Text.Trim = "051" Or cmbKODS.Text.Trim = "417") = False Or cmbKODD.Text.Trim <> "02_4" Then
                Beep()
                MsgBox("Дата ввоза товаров указывается, если:" & vbNewLine & _
                       "- ПС внешнеторговый;" & vbNewLine & _
                       "- ввоз товаров осуществляется с территории Республики Казахстан, Республики Армения или Киргизской Республики;" & vbNewLine & _
                       "- код вида документа 02_4", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo : tbD_VVOZ_TOV.Focus() : Exit Function
            End If
        End If
        ' The tax filing date follows the same rules as the import date: not in the future, and
        ' only for the same contract characters, countries and document code 02_4.
        If tbD_PRED_TAX.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_PRED_TAX.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата представления заявления о ввозе товаров в налоговый орган превышает текущую дату.", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo : tbD_PRED_TAX.Focus() : Exit Function
            End If
            If (Mid(cmbUK.Text.Trim, 20, 1) = "1" Or Mid(cmbUK.Text.Trim, 20, 1) = "2" Or Mid(cmbUK.Text.Trim, 20, 1) = "3" Or Mid(cmbUK.Text.Trim, 20, 1) = "4" Or Mid(cmbUK.Text.Trim, 20, 1) = "9") = False Or (cmbKODS.Text.Trim = "398" Or cmbKODS.Text.Trim = "051" Or cmbKODS.Text.Trim = "417") = False Or cmbKODD.Text.Trim <> "02_4" Then
                Beep()
                MsgBox("Дата представления заявления о ввозе товаров в налоговый орган указывается, если:" & vbNewLine & _
                       "- ПС внешнеторговый;" & vbNewLine & _
                       "- ввоз товаров осуществляется с территории Республики Казахстан, Республики Армения или Киргизской Республики;" & vbNewLine & _
                       "- код вида документа 02_4", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo : tbD_PRED_TAX.Focus() : Exit Function
            End If
        End If
        ' The indirect tax payment date follows the same rules as the import date.
        If tbD_TAX.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_TAX.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата уплаты косвенных налогов превышает текущую дату.", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo : tbD_TAX.Focus() : Exit Function
            End If
            If (Mid(cmbUK.Text.Trim, 20, 1) = "1" Or Mid(cmbUK.Text.Trim, 20, 1) = "2" Or Mid(cmbUK.Text.Trim, 20, 1) = "3" Or Mid(cmbUK.Text.Trim, 20, 1) = "4" Or Mid(cmbUK.Text.Trim, 20, 1) = "9") = False Or (cmbKODS.Text.Trim = "398" Or cmbKODS.Text.Trim = "051" Or cmbKODS.Text.Trim = "417") = False Or cmbKODD.Text.Trim <> "02_4" Then
                Beep()
                MsgBox("Дата уплаты косвенных налогов указывается, если:" & vbNewLine & _
                       "- ПС внешнеторговый;" & vbNewLine & _
                       "- ввоз товаров осуществляется с территории Республики Казахстан, Республики Армения или Киргизской Республики;" & vbNewLine & _
                       "- код вида документа 02_4", vbExclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo : tbD_TAX.Focus() : Exit Function
            End If
        End If
        ' For a preliminary declaration without a column 12 note, a Yes answer sets the not-calc
        ' flag and validation continues. No sends focus to that flag.
        If chkPR_PDT.Checked AndAlso tbPRIM_VBK_GR12.Text.Trim.Length = 0 AndAlso chkPR_NOT_CALC.Checked = False Then
            If BCCAS.Message.Question("При предварительном декларировании товаров и отсутствии информации о загрузке из ФТС России необходима установка признака ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК""." & vbNewLine & vbNewLine & _
                                      "В случае ввода СПД по ДТ, загруженной из ФТС России, воспользуйтесь соответствующим функционалом выбора ДТ из списка загруженных (для ввода корректирующей СПД сбросьте признак ""Не показывать ДТ, включенные в справку о подтверждающих документах"").", _
                                      "Продолжить добавление СПД с установленным признаком ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК""?", Me.Text, True) = DialogResult.Yes Then
                chkPR_NOT_CALC.Checked = True
            Else
                TabSPR_CONFIRM.SelectedTab = TabOSNOV : chkPR_NOT_CALC.Focus() : Exit Function
            End If
        End If
        ' For security document codes 10_3 and 10_4 dated on or after the cutoff, missing security
        ' information only asks for confirmation.
        If tbVEKSEL.Text.Trim.Length = 0 And tbD_DOC.Text.Trim.Length > 0 And (cmbKODD.Text.Trim = "10_3" Or cmbKODD.Text.Trim = "10_4") Then
            If Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("23.02.2015") Then
                If BCCAS.Message.Question("Не указана Информация о ценной бумаге (векселе).", "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV : btnVEKSEL_Info.Focus() : Exit Function
                End If
            End If
        End If
        ' The processing or repair flag is limited to codes 01_3 and 01_4, and the non-return flag
        ' is limited to code 13_3.
        If chkPR_PERERAB.Checked And cmbKODD.Text.Trim <> "01_3" And cmbKODD.Text.Trim <> "01_4" Then
            Beep()
            MsgBox("Признак продукта переработки или ремонта оборудования возможно указать только для кодов вида документов 01_3 или 01_4.", vbExclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo : chkPR_PERERAB.Focus() : Exit Function
        End If
        If chkPR_NEVOZVR.Checked AndAlso cmbKODD.Text.Trim <> "13_3" Then
            BCCAS.Message.Information("Признак невозврата возможно указать только для кода вида документа 13_3.", Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo : chkPR_NEVOZVR.Focus() : Exit Function
        End If
        ' This is reached only when no check above exited early, and it is the only place where
        ' the result becomes True.
        Check = True
    End Function


End Class

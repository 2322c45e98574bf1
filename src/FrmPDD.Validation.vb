' Validates everything entered on the confirming-document form before it is saved. One Boolean
' function walks the fields in a fixed order and stops at the first rule that fails. A hard
' failure beeps and shows a message, switches TabSPR_CONFIRM to the tab holding the offending
' control, focuses that control and returns False; a soft rule asks through Question and goes on
' only when the user agrees. The rules read shared form state such as gCurID_PS_ID_Saved, _dog_id,
' _dog_npp, _userOperation, SaveNumberSpravki and gBaseDate, and the index of cmbPRIZ_138 selects
' which form's date cutoffs and wording apply. A few steps write into controls (a placeholder
' document number, partial sums, a calculation flag), so calling Check can change the form even
' when it ends in False.
Imports CrystalDecisions.CrystalReports.Engine
Imports BCCAS
Imports ClosedXML.Excel
Imports System.Security.Cryptography
Imports ELSANOR.CommonUI
Imports BCCAS.Message

Partial Public Class FrmPDD
    Inherits Form


    ' Проверка значений полей ввода
    Private Function Check() As Boolean
        ' The result stays False for every Exit Function below, and only the final Return True
        ' reports success, so any new rule must either exit early or fall through. Every date rule
        ' compares the strings that Common.FormatDateForEqual returns using < and >. These rules
        ' therefore depend on those strings sorting in date order, which the comparison against a
        ' year-month-day digit literal further down relies on directly.
        Check = False

        'Подтверждающий документ должен сcылаться либо на УК(пс) либо на Контракт (договор)
        If gCurID_PS_ID_Saved = 0 And _dog_id = 0 And _dog_npp = 0 Then
            ' Every hard failure below follows this shape: Beep, MsgBox, tab switch, Focus, Exit
            ' Function. The tab is switched before Focus because a control on an unselected tab
            ' page is not visible and cannot take focus.
            Beep()
            MsgBox("Подтверждающий документ должен сcылаться" & vbCrLf & _
                    "либо на УК ( ПС ), либо на Контракт (Договор)." & vbCrLf & vbCrLf & _
                    "Укажите УК ( ПС ) или Контракт (Договор)," & vbCrLf & _
                    "на который ссылается подтверждающий документ.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            cmbPS.Focus()
            Exit Function
        End If

        If gCurID_PS_ID_Saved <> 0 Then
            ' This check runs only when a PS has been saved. The PS number is read through
            ' Read_PS_REKV_by_ID and passed, together with the resident and the PS id, to
            ' IsPS_F1_VBK_R7_2_1_PRIZ. When that call reports the flag, the user is warned and
            ' must answer Yes to continue; any other answer returns False without moving focus.
            If IsPS_F1_VBK_R7_2_1_PRIZ(Me._resident_id, gCurID_PS_ID_Saved, CStr(Read_PS_REKV_by_ID(_resident_id, gCurID_PS_ID_Saved, "N_PS"))) Then
                If Question(
                    "Внимание!" & vbCrLf &
                    "ПД ссылается на учтенный контракт, указанный в пункте 8.5 Инструкции Банка России № 181-И. Резидент не должен представлять в банк справку о подтверждающих документах и подтверждающие документы. Раздел III ВБК не заполняется.",
                    "Продолжить выполнение операции?",
                     Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
                    Exit Function
                End If
            End If
        End If

        ' Filling any one of the certificate number, the certificate date or the line number turns
        ' on the rule that all four certificate requisites, including the PS number, must be
        ' present. The sub-checks run in a fixed order (PS, number, date, line), so the user is
        ' sent to the first gap only. When all three fields are empty, the whole block is skipped.
        If cmbNumberSpravki.Text.Trim.Length > 0 Or tbD_PRED.Text.Trim.Length > 0 Or tbNPP.Text.Trim.Length > 0 Then
            If cmbPS.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Если ПД ссылается на Справку о ПД," & vbCrLf & _
                    "то обязательно должно быть заполнено 4 (четыре) реквизита:" & vbCrLf & _
                    "- Номер УК ( ПС )" & vbCrLf & _
                    "- Номер Справки о ПД" & vbCrLf & _
                    "- Номер строки в Справке о ПД" & vbCrLf & _
                    "- Дата Справки о ПД" & vbCrLf & vbCrLf & _
                    "Отсутсвует номер УК ( ПС ).", MsgBoxStyle.Exclamation, Me.Text)
                ' The PS combo is sent to TabOSNOV, while the certificate fields below are sent to
                ' TabSprInfo, which is why the target tab differs between these sub-checks.
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                cmbPS.Focus()
                Exit Function
            End If
            If cmbNumberSpravki.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Если ПД ссылается на Справку о ПД," & vbCrLf & _
                    "то обязательно должно быть заполнено 4 (четыре) реквизита:" & vbCrLf & _
                    "- Номер УК ( ПС )" & vbCrLf & _
                    "- Номер Справки о ПД" & vbCrLf & _
                    "- Номер строки в Справке о ПД" & vbCrLf & _
                    "- Дата Справки о ПД" & vbCrLf & vbCrLf & _
                    "Отсутсвует номер Cправки о ПД.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                cmbNumberSpravki.Focus()
                Exit Function
            End If
            If tbD_PRED.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Если ПД ссылается на Справку о ПД," & vbCrLf & _
                    "то обязательно должно быть заполнено 4 (четыре) реквизита:" & vbCrLf & _
                    "- Номер УК ( ПС )" & vbCrLf & _
                    "- Номер Справки о ПД" & vbCrLf & _
                    "- Номер строки в Справке о ПД" & vbCrLf & _
                    "- Дата Справки о ПД" & vbCrLf & vbCrLf & _
                    "Отсутсвует дата Cправки о ПД.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                tbD_PRED.Focus()
                Exit Function
            End If
            If tbNPP.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Если ПД ссылается на Справку о ПД," & vbCrLf & _
                            "то обязательно должно быть заполнено 4 (четыре) реквизита:" & vbCrLf & _
                            "- Номер УК ( ПС )" & vbCrLf & _
                            "- Номер Справки о ПД" & vbCrLf & _
                            "- Номер строки в Справке о ПД" & vbCrLf & _
                            "- Дата Справки о ПД" & vbCrLf & vbCrLf & _
                        "Отсутсвует номер строки в Cправке о ПД.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                tbNPP.Focus()
                Exit Function
            End If
        End If

        ' The certificate number must be a positive integer. CInt on a string parses it as a
        ' number and rounds it, so 3.6 becomes 4 and passes, and 0.4 becomes 0 and is rejected.
        ' Non-numeric or out-of-range text throws, and the catch shows the same message.
        If cmbNumberSpravki.Text.Trim.Length > 0 Then
            Try
                If CInt(Me.cmbNumberSpravki.Text.Trim) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение номера Cправки о подтверждающих документах.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabSprInfo
                    cmbNumberSpravki.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение номера Cправки о подтверждающих документах.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                cmbNumberSpravki.Focus()
                Exit Function
            End Try

        End If

        ' The certificate date may not be later than the working date gBaseDate. gBaseDate is
        ' first formatted as dd.MM.yyyy so that both sides pass through FormatDateForEqual in the
        ' same way.
        If tbD_PRED.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_PRED.Text.Trim) > Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата Справки о подтверждающих документах превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                tbD_PRED.Focus()
                Exit Function
            End If

            ' The right-hand side is a literal already written as year-month-day digits, not a
            ' formatted date, so this lower-bound rule relies on FormatDateForEqual producing
            ' exactly that layout.
            If Common.FormatDateForEqual(tbD_PRED.Text.Trim) < "20040615" Then
                Beep()
                MsgBox("Дата Справки о подтверждающих документах меньше 15.06.2004 г.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                tbD_PRED.Focus()
                Exit Function
            End If
        End If

        ' The bank-presentation date is checked only when it is entered. It must not be in the
        ' future and must not come before the certificate date. For cmbPRIZ_138 index 1 or 2 (the
        ' 138-I and 181-I forms, as the messages name them) it also must not come before that
        ' form's start cutoff; index 0 has no cutoff here.
        If Len(tbD_PRED_BANK.Text.Trim) > 0 Then
            If Common.FormatDateForEqual(tbD_PRED_BANK.Text.Trim) > Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата представления в Банк Справки о подтверждающих документах превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                tbD_PRED_BANK.Focus()
                Exit Function
            End If
            If Common.FormatDateForEqual(tbD_PRED_BANK.Text.Trim) < Common.FormatDateForEqual(tbD_PRED.Text.Trim) Then
                Beep()
                MsgBox("Дата Справки о подтверждающих документах превышает дату представления в Банк Справки о подтверждающих документах.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                tbD_PRED_BANK.Focus()
                Exit Function
            End If
            If cmbPRIZ_138.SelectedIndex > 0 Then
                If cmbPRIZ_138.SelectedIndex = 1 AndAlso Common.FormatDateForEqual(tbD_PRED_BANK.Text.Trim) < Common.FormatDateForEqual("01.10.2012") Then
                    Beep()
                    MsgBox("Дата представления в Банк СПД по форме Инструкции № 138-И не может быть меньше 01.10.2012 - даты вступления в силу Инструкции № 138-И.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PRED_BANK.Focus()
                    Exit Function
                End If
                If cmbPRIZ_138.SelectedIndex = 2 AndAlso Common.FormatDateForEqual(tbD_PRED_BANK.Text.Trim) < Common.FormatDateForEqual("01.03.2018") Then
                    Beep()
                    MsgBox("Дата представления в Банк СПД по форме Инструкции № 181-И не может быть меньше 01.03.2018 - даты вступления в силу Инструкции № 181-И.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PRED_BANK.Focus()
                    Exit Function
                End If
            End If
        End If

        ' An acceptance date requires a presentation date to be entered. The acceptance date must
        ' not be in the future and must not come before the presentation date. A presentation and
        ' acceptance on the same day pass, because only a strictly earlier acceptance is rejected.
        If Len(tbD_ACCEPT.Text.Trim) > 0 Then
            If tbD_PRED_BANK.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Дата принятия справки заполняется в том случае, если заполнена Дата представления справки в Банк.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                tbD_PRED_BANK.Focus()
                Exit Function
            End If
            If Common.FormatDateForEqual(tbD_ACCEPT.Text.Trim) > Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата принятия Банком Справки о подтверждающих документах превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                tbD_ACCEPT.Focus()
                Exit Function
            End If
            If Common.FormatDateForEqual(tbD_ACCEPT.Text.Trim) < _
                Common.FormatDateForEqual(IIf(tbD_PRED_BANK.Text.Trim.Length = 0, tbD_PRED.Text.Trim, tbD_PRED_BANK.Text.Trim)) Then
                Beep()
                MsgBox(IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "Дата Справки о подтверждающих документах в Банк", _
                           "Дата представления Справки о подтверждающих документах в Банк") & _
                       " превышает дату принятия Банком Справки о подтверждающих документах.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                tbD_ACCEPT.Focus()
                Exit Function
            End If
        End If

        ' The selected form must fit the document date. Index 0 (258-P, per the message) is
        ' allowed only for documents before the 138-I cutoff, and index 1 only before the 181-I
        ' cutoff; index 2 has no upper bound. This rule runs before the emptiness check on tbD_DOC
        ' further down.
        If cmbPRIZ_138.SelectedIndex = 0 And
            Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("01.10.2012") Then
            Beep()
            MsgBox("Если ПД идентифицирован по Положению № 258-П, то дата ПД должна быть меньше 01.10.2012 - даты вступления в силу Инструкции № 138-И.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_DOC.Focus()
            Exit Function
        ElseIf cmbPRIZ_138.SelectedIndex = 1 And
            Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("01.03.2018") Then
            Beep()
            MsgBox("Если ПД идентифицирован по Инструкции № 138-И, то дата ПД должна быть меньше 01.03.2018 - даты вступления в силу Инструкции № 181-И.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_DOC.Focus()
            Exit Function
        End If

        ' When the correction flag is set and the correction-basis date field is enabled but
        ' empty, the user is only warned. Answering Yes continues; any other answer sends the user
        ' to that field.
        If chkKOR.Checked And tbD_IZM_FOR_KOR.Enabled And tbD_IZM_FOR_KOR.Text.Trim.Length = 0 Then
            If Question("Отсутствует Дата документа-основания корректировки ПД.", "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbD_IZM_FOR_KOR.Focus()
                Exit Function
            End If
        End If

        ' A correction-basis date in the future is a hard stop. A correction-basis date earlier
        ' than the document date is only a warning, and it is asked only when the document date is
        ' filled.
        If tbD_IZM_FOR_KOR.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_IZM_FOR_KOR.Text.Trim) > Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата документа-основания корректировки ПД больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbD_IZM_FOR_KOR.Focus()
                Exit Function
            End If
            If tbD_IZM_FOR_KOR.Text.Trim.Length > 0 And tbD_DOC.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbD_IZM_FOR_KOR.Text.Trim) < Common.FormatDateForEqual(tbD_DOC.Text.Trim) Then
                    If Question("Дата документа-основания корректировки ПД меньше Даты документа.", "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbD_IZM_FOR_KOR.Focus()
                        Exit Function
                    End If
                End If
            End If
        End If

        'Протокол заседания Валютного контроля № 324 от 30 марта 2004 года УТВЕРЖДЕНО
        'и вступил в силу с 15 июня 2004 года (с изменениями от 15.09.2005, 06.02.2006)
        If tbNPP.Text.Trim.Length > 0 Then
            Try
                ' The line number inside the certificate follows the same positive-integer rule as
                ' the certificate number, and CInt rounds fractional input before the sign test.
                If CInt(Me.tbNPP.Text.Trim) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение номера строки в Справке о подтверждающих документах.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabSprInfo
                    tbNPP.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение номера строки в Справке о подтверждающих документах.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                tbNPP.Focus()
                Exit Function
            End Try
        End If
        ' The document date is mandatory and must not be later than the working date. When a
        ' certificate date exists and the row is not a correction, the document date also must not
        ' exceed it, so only a correcting row may carry a later document date.
        If tbD_DOC.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутсвует дата подтверждающего документа.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbD_DOC.Focus()
            Exit Function
        End If
        If Common.FormatDateForEqual(tbD_DOC.Text.Trim) > Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата подтверждающего документа д.б. не больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbD_DOC.Focus()
            Exit Function
        End If
        If tbD_PRED.Text.Trim.Length > 0 AndAlso Not chkKOR.Checked Then
            If Common.FormatDateForEqual(tbD_DOC.Text.Trim) > Common.FormatDateForEqual(tbD_PRED.Text.Trim) Then
                Beep()
                MsgBox("Дата подтверждающего  документа превышает дату Справки о подтверждающих документах.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbD_DOC.Focus()
                Exit Function
            End If
        End If

        ' A document kind code is required. Codes 01, 02, 04 and 14 also need the direction
        ' detail, but only while cmbDIRECTION is enabled, so disabling that combo elsewhere
        ' switches this rule off.
        If cmbKODD.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует код вида подтверждающего документа.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            cmbKODD.Focus()
            Exit Function
        End If
        If cmbKODD.Text.Trim = "01" Or cmbKODD.Text.Trim = "02" Or cmbKODD.Text.Trim = "04" Or cmbKODD.Text.Trim = "14" Then
            If cmbDIRECTION.Text.Trim.Length = 0 And cmbDIRECTION.Enabled Then
                Beep()
                MsgBox("Отсутствует детализация кода вида подтверждающего документа.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                cmbDIRECTION.Focus()
                Exit Function
            End If
        End If

        ' Whether a customs-declaration number is required depends on a reference date: the
        ' certificate date when present, otherwise the document date. Before the cutoff, codes 01,
        ' 02 and 03 need a number; from the cutoff on, only code 01 does. For example, code 02
        ' with a reference date after the cutoff needs no number at all.
        If tbD_PRED.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_PRED.Text) < Common.FormatDateForEqual("28.10.2008") Then
                If cmbKODD.Text.Trim = "01" Or cmbKODD.Text.Trim = "02" Or cmbKODD.Text.Trim = "03" Then
                    If tbN_GTD.Text.Trim.Length = 0 Then
                        Beep()
                        MsgBox("Отсутствует номер таможенной декларации.", MsgBoxStyle.Exclamation, Me.Text)
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbN_GTD.Focus()
                        Exit Function
                    Else
                        ' When CheckGTD fails, this method only moves to the number field; it
                        ' shows no message of its own on that path.
                        If Not CheckGTD(tbN_GTD.Text.Trim) Then
                            TabSPR_CONFIRM.SelectedTab = TabOSNOV
                            tbN_GTD.Focus()
                            Exit Function
                        End If
                    End If
                End If
            Else
                If cmbKODD.Text.Trim = "01" Then
                    ' Here the emptiness test uses the untrimmed text, so a number made only of
                    ' spaces reaches CheckGTD as an empty trimmed string instead of getting the
                    ' missing-number message.
                    If tbN_GTD.Text.Length = 0 Then
                        Beep()
                        MsgBox("Отсутствует номер таможенной декларации.", MsgBoxStyle.Exclamation, Me.Text)
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbN_GTD.Focus()
                        Exit Function
                    Else
                        If Not CheckGTD(tbN_GTD.Text.Trim) Then
                            TabSPR_CONFIRM.SelectedTab = TabOSNOV
                            tbN_GTD.Focus()
                            Exit Function
                        End If
                    End If
                End If
            End If
        Else
            If Common.FormatDateForEqual(tbD_DOC.Text) < Common.FormatDateForEqual("28.10.2008") Then
                If cmbKODD.Text.Trim = "01" Or cmbKODD.Text.Trim = "02" Or cmbKODD.Text.Trim = "03" Then
                    If tbN_GTD.Text.Trim.Length = 0 Then
                        Beep()
                        MsgBox("Отсутствует номер таможенной декларации.", MsgBoxStyle.Exclamation, Me.Text)
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbN_GTD.Focus()
                        Exit Function
                    End If
                    If Not CheckGTD(tbN_GTD.Text.Trim) Then
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbN_GTD.Focus()
                        Exit Function
                    End If
                End If

            Else
                If cmbKODD.Text.Trim = "01" Then
                    If tbN_GTD.Text.Length = 0 Then
                        Beep()
                        MsgBox("Отсутствует номер таможенной декларации.", MsgBoxStyle.Exclamation, Me.Text)
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbN_GTD.Focus()
                        Exit Function
                    End If

                    If Not CheckGTD(tbN_GTD.Text.Trim) Then
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbN_GTD.Focus()
                        Exit Function
                    End If
                End If
            End If

        End If

        ' Under the 138-I and 181-I forms, an empty document number can be replaced with the
        ' placeholder БН. Accepting writes БН into tbN_GTD, so every later rule, including the
        ' CheckND format test below, sees БН instead of an empty field.
        If cmbPRIZ_138.SelectedIndex > 0 And tbN_GTD.Text.Trim.Length = 0 Then
            If Question("Не указан номер ПД. Указать ""БН""?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                tbN_GTD.Text = "БН"
            Else
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbN_GTD.Focus()
                Exit Function
            End If
        End If

        ' - проверка согласования ПС и первич ВБК
        CheckPrimVBK()

        ' проверка номера ДТ при коде Вид Документа 01_3/01_4
        If (cmbKODD.Text.Trim = "01_3" Or
            cmbKODD.Text.Trim = "01_4") AndAlso
                (Not chkPR_911.Checked AndAlso
                    Not chkPR_134.Checked AndAlso
                    Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("01.10.2013") AndAlso
                        Not CheckND(tbN_GTD.Text.Trim)) Then

            ' This declaration-format rule applies to codes 01_3 and 01_4 when neither chkPR_911
            ' nor chkPR_134 is set and the document date is on or after that cutoff. CheckND must
            ' then accept the number. The clause numbers in the message come from the 181-I
            ' wording when index 2 is selected and from the 138-I wording otherwise.
            Information("Некорректный формат номера декларации на товары " &
                If(cmbPRIZ_138.SelectedIndex = 2,
                    "(при оформлении не на основании пунктов 8.1.1 / 11.3 Инструкции Банка России № 181-И).",
                    "(при оформлении не на основании пунктов 9.1.1 / 13.4 Инструкции Банка России № 138-И)."),
                "",
                Me.Text
            )

            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbN_GTD.Focus()
            Exit Function
        End If
        ' \проверка номера ДТ при коде Вид Документа 01_3/01_4

        If cmbVALP.Text.Trim.Length = 0 Then
            ' A currency code is required.
            Beep()
            MsgBox("Отсутсвует код валюты подтверждающего документа.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            cmbVALP.Focus()
            Exit Function
        End If

        ' An empty cmbNameVALP means the entered code was not found in the reference list, which
        ' is why focus goes back to the code combo rather than the name.
        If cmbNameVALP.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Код валюты подтверждающего документа отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            cmbVALP.Focus()
            Exit Function
        End If

        If tbSUMP.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует сумма подтверждающего документа.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbSUMP.Focus()
            Exit Function
        End If

        Try
            ' A negative sum is always rejected. A zero sum is rejected when the delivery sign (a
            ' cmbPRIZ_POST selection past index 0) starts with 2 or 3, or when the character at
            ' index 19 of the PS text is 5 or 6. AndAlso binds tighter than Or, so these are two
            ' separate conditions. For example, zero with sign 1 and a PS whose twentieth
            ' character is 1 passes. Non-numeric text, or a PS text shorter than twenty
            ' characters, throws and ends in the catch with the same message.
            If CDbl(tbSUMP.Text) < 0 Or (CDbl(tbSUMP.Text) = 0 AndAlso (cmbPRIZ_POST.SelectedIndex > 0 AndAlso
                (cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Or cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3") Or
                cmbPS.Text.Trim.Length > 0 AndAlso
                (cmbPS.Text.Trim.Substring(19, 1) = "5" Or cmbPS.Text.Trim.Substring(19, 1) = "6"))) Then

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

        If cmbVALK.Text.Trim.Length = 0 Then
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

        If Len(Trim(tbSUMK.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует сумма подтверждающего документа в валюте цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbSUMK.Focus()
            Exit Function
        Else
            Try
                ' The contract-currency sum follows the same negative and conditional-zero rules
                ' as the document-currency sum, with the same exception path.
                If CDbl(tbSUMK.Text) < 0 Or (CDbl(tbSUMK.Text) = 0 AndAlso
                    (cmbPRIZ_POST.SelectedIndex > 0 AndAlso
                    (cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Or cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3") Or
                    cmbPS.Text.Trim.Length > 0 AndAlso
                    (cmbPS.Text.Trim.Substring(19, 1) = "5" Or cmbPS.Text.Trim.Substring(19, 1) = "6"))) Then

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

            ' Equal nonzero sums in different currencies are suspect unless CheckKLIR_VAL accepts
            ' that currency pair. Below 1 this is only a warning; from 1 upward it is a hard
            ' error. Sums of 0.50 and 0.50 ask the user, while sums of 100 and 100 stop. A zero
            ' contract sum skips this rule and is handled by the zero-mismatch rule after it.
            If (Not CDbl(tbSUMK.Text.Trim()) = 0 AndAlso
                    CDbl(tbSUMK.Text.Trim()) = CDbl(tbSUMP.Text.Trim())) And
                cmbVALK.Text.Trim() <> cmbVALP.Text.Trim AndAlso Not CheckKLIR_VAL(cmbVALK.Text.Trim(), cmbVALP.Text.Trim()) Then
                If CDbl(tbSUMP.Text.Trim()) < 1 Then
                    If Question("Одинаковые значения суммы подтверждающего документа в валюте подтверждающего документа" &
                        " и в валюте цены контракта при разных валютах.", "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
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
            ' When both currency codes are the same, the two sums must be equal. For example, 100
            ' against 100.00 passes, because CDbl compares numeric values, not text.
            If CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim) And
                cmbVALP.Text.Trim = cmbVALK.Text.Trim Then
                Beep()
                MsgBox("Разные значения суммы подтверждающего документа" & vbCrLf &
                    "в валюте подтверждающего документа" & vbCrLf &
                    "и в валюте цены контракта при одинаковых валютах.", MsgBoxStyle.Exclamation, Me.Text)
                tbSUMK.Focus()
                Exit Function
            End If
            ' A zero on one side requires a zero on the other, whatever the currencies: 0 and 0
            ' pass, while 0 and 15 fail.
            If ((CDbl(tbSUMK.Text.Trim) = 0 Or CDbl(tbSUMP.Text.Trim) = 0) AndAlso
                    CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim)) Then
                Beep()
                MsgBox("Разные значения суммы подтверждающего документа" & vbCrLf &
                    "в валюте подтверждающего документа и в валюте цены контракта" & vbCrLf &
                    "при указании нулевого значения в одной из сумм.", MsgBoxStyle.Exclamation, Me.Text)
                tbSUMK.Focus()
                Exit Function
            End If
        End If

        ' проверка ТИПа
        If tbN_PS_DR.Text.Trim.Length > 0 And cmbTYPES_CONFIRM.Enabled And tbD_DOC.Text.Trim.Length > 0 And
            cmbKODD.Text.Trim = "01" And
           Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual(constant.sDateBeginInputTypesConfirm) And
           cmbTYPES_CONFIRM.Text.Trim.Length = 0 Then
            ' A missing type is only a warning. It is asked only when tbN_PS_DR is filled, the
            ' type combo is enabled, the code is 01 and the document date is on or after
            ' constant.sDateBeginInputTypesConfirm.
            If Question("Не указан тип подтверждающего документа.", "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                cmbTYPES_CONFIRM.Focus()
                Exit Function
            End If
        End If

        ' The bank's authorised person needs both a position and a name. Whichever half is missing
        ' is reported, and focus moves without switching tabs.
        If tbDOLUpolnomB.Text.Trim.Length = 0 And cmbFIOUpolnomB.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует должность Уполномоченного лица банка.", MsgBoxStyle.Exclamation, Me.Text)
            tbDOLUpolnomB.Focus()
            Exit Function
        ElseIf tbDOLUpolnomB.Text.Trim.Length > 0 And cmbFIOUpolnomB.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbFIOUpolnomB.Focus()
            Exit Function
        End If

        ' For the client's signers, only a position without a name is rejected; a name without a
        ' position passes. Because of the ElseIf, the second signer is examined only when the
        ' first one passes.
        If cmbFIOUpolnomR1.Text.Trim.Length = 0 And tbDOLUpolnomR1.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом первой подписи.", MsgBoxStyle.Exclamation, Me.Text)
            cmbFIOUpolnomR1.Focus()
            Exit Function
        ElseIf tbDOLUpolnomR2.Text.Trim.Length > 0 And cmbFIOUpolnomR2.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом второй подписи.", MsgBoxStyle.Exclamation, Me.Text)
            cmbFIOUpolnomR2.Focus()
            Exit Function
        End If

        ' проверка значения КонтрСрок
        If cmbKONTR_SROK.Text.Trim.Length > 0 Then
            ' The contract term accepts the literal values НДАН, СВТР and 0000, compared
            ' upper-cased so lower-case letters also match. Any other value must convert to a
            ' positive Int32: 12 passes, 000 converts to 0 and fails, and 1.5 or letters throw and
            ' fail.
            Select Case cmbKONTR_SROK.Text.Trim.ToUpper
                Case "НДАН"
                Case "СВТР"
                Case "0000"
                Case Else
                    Try
                        If Convert.ToInt32(cmbKONTR_SROK.Text.Trim) <= 0 Then
                            Beep()
                            MsgBox("Некорректное значение контрактного срока по ПД.", MsgBoxStyle.Exclamation, Me.Text)
                            TabSPR_CONFIRM.SelectedTab = TabDopInfo
                            cmbKONTR_SROK.Focus()
                            Exit Function
                        End If
                    Catch ex As Exception
                        Beep()
                        MsgBox("Некорректное значение контрактного срока по ПД.", MsgBoxStyle.Exclamation, Me.Text)
                        TabSPR_CONFIRM.SelectedTab = TabDopInfo
                        cmbKONTR_SROK.Focus()
                        Exit Function
                    End Try
            End Select
        End If
        ' \проверка значения КонтрСрок

        Select Case cmbKODD.Text.Trim
            Case "01_3", "01_4", "02_3", "02_4", "03_3", "03_4", "04_3", "04_4", "15_3", "15_4"
                ' For the listed codes ending in _3 or _4, a delivery sign is required. The
                ' exception is when the VBK section field reads exactly III.II and chkPR_NOT_SALDO
                ' is checked.
                If cmbPRIZ_POST.Text.Trim.Length = 0 And
                    (tbPR_N_RAZDEL_VBK.Text.Trim <> "III.II" Or
                   (tbPR_N_RAZDEL_VBK.Text.Trim = "III.II" And chkPR_NOT_SALDO.Checked = False)) Then
                    Beep()
                    MsgBox("Отсутствует Признак поставки.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    cmbPRIZ_POST.Focus()
                    Exit Function
                End If
        End Select

        ' A delivery sign starting with 2 needs an expected date for funds from the non-resident.
        ' With a PS entered, a missing date is a hard error; without a PS it is a question, and
        ' only an explicit No aborts. The length is checked before Substring, so an empty combo
        ' does not throw.
        If cmbPRIZ_POST.Text.Length > 0 AndAlso cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" AndAlso tbD_OZHID.Text.Trim.Length = 0 Then
            If cmbPS.Text.Trim.Length > 0 Then
                Beep()
                MsgBox("Отсутствует Ожидаемый срок получения от нерезидента денежных средств.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbD_OZHID.Focus()
                Exit Function
            ElseIf Question("Отсутствует Ожидаемый срок получения от нерезидента денежных средств.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbD_OZHID.Focus()
                Exit Function
            End If
        End If

        ' The expected date may not come before the document date.
        If tbD_OZHID.Text.Trim.Length > 0 And tbD_DOC.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_OZHID.Text.Trim) < Common.FormatDateForEqual(tbD_DOC.Text.Trim) Then
                Beep()
                MsgBox("Ожидаемый срок раньше Даты документа.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbD_OZHID.Focus()
                Exit Function
            End If
        End If

        If tbD_OZHID.Text.Trim.Length > 0 And Not chkPR_NOT_CALC.Checked Then
            Dim sDateEnd As String = ""
            ' Unless chkPR_NOT_CALC is set, the expected date must also satisfy
            ' Check_D_OZHID_D_END. sDateEnd is passed to that call, and its value afterwards is
            ' put into the message.
            If Not Check_D_OZHID_D_END(sDateEnd) Then
                Beep()
                MsgBox("Ожидаемый срок превышает дату завершения исполнения обязательств " & sDateEnd & ".", MsgBoxStyle.Exclamation, Me.Text)
                tbD_OZHID.Focus()
                Exit Function
            End If
        End If

        Select Case cmbKODD.Text.Trim
            Case "02_3", "02_4"
                ' Codes 02_3 and 02_4 also require the shipper or consignee country code.
                If cmbKODS.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует Код страны грузоотправителя (грузополучателя).", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    cmbKODS.Focus()
                    Exit Function
                End If
        End Select

        ' When entered, the partial sums for delivery signs 2 or 3 must be strictly positive. This
        ' differs from the total sums, where zero can be allowed.
        If tbSUMP_OZHID.Text.Trim.Length > 0 Then
            Try
                If CDbl(tbSUMP_OZHID.Text) <= 0 Then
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
                If CDbl(tbSUMK_OZHID.Text) <= 0 Then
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

        ' Each partial sum must not exceed its total; for example, a partial 150 against a total
        ' 100 fails. The contract-currency pair is tested first, and the ElseIf reports only one
        ' excess at a time. The totals already passed CDbl above, so converting them here cannot
        ' throw.
        If tbSUMK_OZHID.Text.Trim.Length > 0 AndAlso CDbl(tbSUMK_OZHID.Text.Trim) > CDbl(tbSUMK.Text.Trim) Then
            Beep()
            MsgBox("Сумма в валюте цены контракта по признаку поставки 2 или 3 превышает общую сумму в валюте цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbSUMK_OZHID.Focus()
            Exit Function
        ElseIf tbSUMP_OZHID.Text.Trim.Length > 0 AndAlso CDbl(tbSUMP_OZHID.Text.Trim) > CDbl(tbSUMP.Text.Trim) Then
            Beep()
            MsgBox("Сумма в валюте документа по признаку поставки 2 или 3 превышает общую сумму в валюте документа.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            tbSUMP_OZHID.Focus()
            Exit Function
        End If

        If tbSUMP_OZHID.Text.Trim.Length > 0 And tbSUMK_OZHID.Text.Trim.Length > 0 Then
            If CDec(tbSUMP_OZHID.Text) > 0 And CDec(tbSUMK_OZHID.Text) > 0 Then
                ' Each total is divided by its partial sum, and the two quotients, formatted to
                ' two decimals, must match as strings; a mismatch is only a warning. For example,
                ' 1000/400 and 500/200 both give 2.50 and agree, while 1000/400 against 500/300
                ' gives 2.50 against 1.67 and the user is asked. The guard above keeps both
                ' divisors strictly positive.
                If (CDec(tbSUMP.Text) / CDec(tbSUMP_OZHID.Text)) _
                        .ToString("N2") = (CDec(tbSUMK.Text) / CDec(tbSUMK_OZHID.Text)) _
                        .ToString("N2") Then
                Else
                    If Question("Соотношение общей суммы в валюте подтверждающего" & _
                            " документа и суммы в валюте цены контракта не соответствует" & _
                            " соотношению суммы по признаку поставки 2 или 3 в валюте" & _
                            " документа и суммы по признаку поставки 2 или 3 в валюте " & _
                            "цены контракта.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbSUMP_OZHID.Focus()
                        Exit Function
                    End If
                End If
            End If

            ' The partial sums follow the same currency rules as the totals. Equal values in
            ' different currencies are a warning below 1 and an error from 1 upward, unless
            ' CheckKLIR_VAL accepts the pair.
            If CDbl(tbSUMP_OZHID.Text.Trim) = CDbl(tbSUMK_OZHID.Text.Trim) And
                cmbVALK.Text.Trim <> cmbVALP.Text.Trim AndAlso Not CheckKLIR_VAL(cmbVALK.Text.Trim(), cmbVALP.Text.Trim()) Then
                If CDbl(tbSUMP_OZHID.Text.Trim()) < 1 Then
                    If Question("Одинаковые значения суммы по признаку поставки 2 или 3" & _
                        " в валюте подтверждающего документа и суммы по признаку" & _
                        " поставки 2 или 3 в валюте цены контракта при разных валютах.", _
                        "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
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

            ' Different partial sums under the same currency code are always an error.
            If CDbl(tbSUMP_OZHID.Text.Trim) <> CDbl(tbSUMK_OZHID.Text.Trim) And
                cmbVALP.Text.Trim = cmbVALK.Text.Trim Then
                Beep()
                MsgBox("Разные значения суммы по признаку поставки 2 или 3 в валюте подтверждающего документа и" & vbCrLf & _
                       "суммы по признаку 2 или 3 в валюте цены контракта" & vbCrLf & _
                       "при одинаковых валютах.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbSUMP_OZHID.Focus()
                Exit Function
            End If
        End If

        ' The two partial sums must be entered together; when only one is entered, the message
        ' names the side that is missing.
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

        ' From this cutoff on, more rules apply. The date used is the certificate date when that
        ' text is non-empty, otherwise the document date. IIf evaluates both branches before
        ' choosing, which only reads text here.
        If Common.FormatDateForEqual(IIf(tbD_PRED.Text.Length > 0, tbD_PRED.Text.Trim, tbD_DOC.Text.Trim)) >= Common.FormatDateForEqual("01.10.2013") Then
            ' For the listed _3/_4 codes with a delivery sign starting with 2 or 3, an empty
            ' partial sum can be filled from its total if the user agrees. These fills come after
            ' the pairing and ratio rules above, so those rules do not examine the copied values
            ' during this call.
            If tbSUMP_OZHID.Text.Trim.Length = 0 And cmbPRIZ_POST.Text.Trim.Length > 0 Then
                Select Case cmbKODD.Text.Trim
                    Case "01_3", "01_4", "02_3", "02_4", "03_3", "03_4", "04_3", "04_4", "15_3", "15_4"
                        If cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Or cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3" Then
                            If Question("Не указано значение суммы по признаку поставки 2 или 3 в валюте подтверждающего документа.", "Указать значение общей суммы в валюте документа?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                                tbSUMP_OZHID.Text = tbSUMP.Text.Trim
                            Else
                                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                                tbSUMP_OZHID.Focus()
                                Exit Function
                            End If
                        End If
                End Select
            End If
            If tbSUMK_OZHID.Text.Trim.Length = 0 And cmbKODD.Text.Trim.Length > 0 And cmbPRIZ_POST.Text.Trim.Length > 0 Then
                Select Case cmbKODD.Text.Trim
                    Case "01_3", "01_4", "02_3", "02_4", "03_3", "03_4", "04_3", "04_4", "15_3", "15_4"
                        If cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Or cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3" Then
                            If Question("Не указано значение суммы по признаку поставки 2 или 3 в валюте цены контракта.", "Указать значение общей суммы в валюте цены контракта?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                                tbSUMK_OZHID.Text = tbSUMK.Text.Trim
                            Else
                                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                                tbSUMK_OZHID.Focus()
                                Exit Function
                            End If
                        End If
                End Select
            End If

            ' For codes 01_3 and 01_4, any difference between the two totals or between the two
            ' currency codes only prompts the user; answering No returns to the document sum.
            If CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim) Or cmbVALK.Text.Trim <> cmbVALP.Text.Trim Then
                Select Case cmbKODD.Text.Trim
                    Case "01_3", "01_4"
                        If Question("Значение граф 5, 6, 7, 8" & " декларации на товары не совпадает.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                            TabSPR_CONFIRM.SelectedTab = TabOSNOV
                            tbSUMP.Focus()
                            Exit Function
                        End If
                End Select
            End If

            ' The date segment of a declaration number is compared with the document date. Day,
            ' month and two-digit year are cut from the dd.MM.yyyy text and matched against the
            ' six characters starting at index 9. A document date with day 05, month 11 and year
            ' 2014 yields 051114, which must equal that segment. Both length guards keep Substring
            ' from throwing.
            If tbN_GTD.Text.Trim.Length >= 23 And tbD_DOC.Text.Trim.Length >= 10 Then
                Select Case cmbKODD.Text.Trim
                    Case "01_3", "01_4"
                        If tbD_DOC.Text.Trim.Substring(0, 2) & tbD_DOC.Text.Trim.Substring(3, 2) & tbD_DOC.Text.Trim.Substring(8, 2) <> _
                            tbN_GTD.Text.Trim.Substring(9, 6) Then
                            If Question("Элемент 2 в регистрационном номере ДТ не соответствует Дате документа.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                                tbD_DOC.Focus()
                                Exit Function
                            End If
                        End If
                End Select
            End If
        End If

        ' проверка наличия возможности для выставление признака chkPR_911
        If chkPR_911.Checked And cmbKODD.Text.Trim <> "01_3" And cmbKODD.Text.Trim <> "01_4" Then
            Beep()
            MsgBox("Оформление на основании " & If(cmbPRIZ_138.SelectedIndex = 2, "181-И пункта 8.1.1", "138-И пункта 9.1.1") &
                " возможно только для кодов вида документов 01_3 или 01_4.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo
            chkPR_911.Focus()
            Exit Function
            ' \ проверка наличия возможности для выставление признака chkPR_911

            ' проверка наличия возможности для выставление признака chkPR_134
        ElseIf chkPR_134.Checked And cmbKODD.Text.Trim <> "01_3" And cmbKODD.Text.Trim <> "01_4" Then
            Beep()
            MsgBox("Оформление на основании " & If(cmbPRIZ_138.SelectedIndex = 2, "181-И пункта 11.3", "138-И пункта 13.4") &
                " возможно только для кодов вида документов 01_3 или 01_4.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo
            chkPR_134.Focus()
            Exit Function
            ' \ проверка наличия возможности для выставление признака chkPR_134

            ' проверка наличия возможности для выставление признака chkPR_PDT
        ElseIf chkPR_PDT.Checked And cmbKODD.Text.Trim <> "01_3" And cmbKODD.Text.Trim <> "01_4" Then
            Beep()
            MsgBox("Оформление в случае предварительного декларирования товаров возможно только для кодов вида документов 01_3 или 01_4.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo
            chkPR_PDT.Focus()
            Exit Function
            ' \ проверка наличия возможности для выставление признака chkPR_PDT

        End If

        ' проверка наличия возможности для выставление признака chkPR_FTS_LETTER
        If chkPR_FTS_LETTER.Checked Then
            ' The FTS-letter flag needs code 01_3 or 01_4 and cannot be combined with chkPR_134 or
            ' chkPR_911. It also needs both the letter number and the letter date, and those two
            ' tests check the untrimmed length.
            If cmbKODD.Text.Trim <> "01_3" And cmbKODD.Text.Trim <> "01_4" Then
                Beep()
                MsgBox("Ввод на основании письма из ФТС России возможен" & _
                       " только для кодов вида документов 01_3 или 01_4.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                chkPR_FTS_LETTER.Focus()
                Exit Function
            ElseIf chkPR_134.Checked Or chkPR_911.Checked Then
                Beep()
                MsgBox("Недопустимое сочетание ввода на основании письма из ФТС" & _
                       " России и признака оформления на основании " & If(chkPR_911.Checked, "181-И пункта 8.1.1", "181-И пункта 11.3") & "." _
                       , MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                chkPR_FTS_LETTER.Focus()
                Exit Function
            ElseIf tbFTS_LETTER_NUMBER.Text.Length = 0 Then
                Beep()
                MsgBox("Укажите номер письма из ФТС России.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                tbFTS_LETTER_NUMBER.Focus()
                Exit Function
            ElseIf tbFTS_LETTER_DATE.Text.Length = 0 Then
                Beep()
                MsgBox("Укажите дату письма из ФТС России.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                tbFTS_LETTER_DATE.Focus()
                Exit Function
            End If
        End If

        ' проверка сочетания признаков
        If chkPR_911.Checked And chkPR_PDT.Checked Then
            ' chkPR_911 and chkPR_PDT cannot be set together.
            Beep()
            MsgBox("Недопустимое сочетание признаков оформления на основании " & If(cmbPRIZ_138.SelectedIndex = 2, "181-И пункта 8.1.1", "138-И пункта 9.1.1") & " и предварительного декларирования товаров.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo
            chkPR_911.Focus()
            Exit Function
        End If

        ' For declaration codes 01_3 and 01_4 on a saved PS, this rule applies when inserting or
        ' when tbPRIM_VBK_GR12 is empty. Manual entry of newer declarations is then blocked unless
        ' one of the four manual-basis flags is set. The date comes from a number of exactly 23
        ' characters: characters 9–10 give the day, 11–12 the month and 13–14 a year in the 2000s,
        ' so day 01, month 02 and year 14 give 01.02.2014. Numbers of any other length skip the
        ' rule.
        If (cmbKODD.Text.Trim = "01_3" Or cmbKODD.Text.Trim = "01_4") AndAlso gCurID_PS_ID_Saved <> 0 AndAlso (_userOperation = Action.Insert Or tbPRIM_VBK_GR12.Text.Trim.Length = 0) Then
            Dim sDate As String = ""
            If tbN_GTD.Text.Length = 23 Then
                Try
                    ' An impossible day or month makes the Date constructor throw, and the method
                    ' returns False with an information message and no change of focus.
                    sDate = Format(New Date(CInt("20" & tbN_GTD.Text.Trim.Substring(13, 2)), CInt(tbN_GTD.Text.Trim.Substring(11, 2)), CInt(tbN_GTD.Text.Trim.Substring(9, 2))), "dd.MM.yyyy")
                Catch ex As Exception
                    Information("В номере ДТ содержатся некорректные сведения о дате.", Me.Text)
                    Exit Function
                End Try
            End If
            If sDate.Length > 0 Then
                If Common.FormatDateForEqual(sDate) >= Common.FormatDateForEqual("01.10.2013") Then
                    If Not chkPR_911.Checked AndAlso Not chkPR_134.Checked AndAlso Not chkPR_PDT.Checked AndAlso Not chkPR_FTS_LETTER.Checked Then
                        Information("Ввод или коррекция информации о зарегистрированных таможенными органами декларациях на товары " & _
                                "с 01.10.2013 г. осуществляется в автоматическом режиме.", "В случае ввода или корректировки ДТ по пунктам " & If(cmbPRIZ_138.SelectedIndex = 2, "8.1.1, 11.3 Инструкции 181-И", "9.1.1, 13.4 Инструкции 138-И") & " Банка России, при предварительном декларировании товаров или на основании письма из ФТС России, установите соответствующий признак на вкладке ""Дополнительная информация"".", Me.Text)
                        Exit Function
                    End If
                End If
            End If
        End If
        ' Codes 22_3 and 22_4 are always refused under the same saved-PS and insert-or-empty
        ' condition, and no flag lifts this.
        If (cmbKODD.Text.Trim = "22_3" Or cmbKODD.Text.Trim = "22_4") AndAlso gCurID_PS_ID_Saved <> 0 AndAlso (_userOperation = Action.Insert Or tbPRIM_VBK_GR12.Text.Trim.Length = 0) Then
            Information("Ввод или коррекция информации о статистической форме учета перемещения товаров осуществляется в автоматическом режиме.", Me.Text)
            Exit Function
        End If

        ' The goods-import date, and likewise the two tax dates after it, must not be in the
        ' future. Each is allowed only for a contract (IsKontract) with one of the three country
        ' codes the message lists and document code 02_4. Failing any part of that combined
        ' condition is an error whenever the date is filled.
        If tbD_VVOZ_TOV.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_VVOZ_TOV.Text.Trim) > Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата ввоза товаров превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                tbD_VVOZ_TOV.Focus()
                Exit Function
            End If
            If Not (IsKontract() AndAlso
                (cmbKODS.Text.Trim = "398" Or cmbKODS.Text.Trim = "051" Or cmbKODS.Text.Trim = "417")) Or
                cmbKODD.Text.Trim <> "02_4" Then
                Beep()
                MsgBox("Дата ввоза товаров указывается, если:" & vbCrLf & "- УК ( ПС ) внешнеторговый;" & vbCrLf & "- ввоз товаров осуществляется с территории Республики Казахстан, Республики Армения или Киргизской Республики;" & vbCrLf & "- код вида документа 02_4", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                tbD_VVOZ_TOV.Focus()
                Exit Function
            End If
        End If

        If tbD_PRED_TAX.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_PRED_TAX.Text.Trim) > Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата представления заявления о ввозе товаров в налоговый орган превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                tbD_PRED_TAX.Focus()
                Exit Function
            End If
            If Not (IsKontract() AndAlso
                (cmbKODS.Text.Trim = "398" Or cmbKODS.Text.Trim = "051" Or cmbKODS.Text.Trim = "417")) Or
                cmbKODD.Text.Trim <> "02_4" Then
                Beep()
                MsgBox("Дата представления заявления о ввозе товаров в налоговый орган указывается, если:" & vbCrLf & "- УК ( ПС ) внешнеторговый;" & vbCrLf & "- ввоз товаров осуществляется с территории Республики Казахстан, Республики Армения или Киргизской Республики;" & vbCrLf & "- код вида документа 02_4", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                tbD_PRED_TAX.Focus()
                Exit Function
            End If
        End If

        If tbD_TAX.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_TAX.Text.Trim) > Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата уплаты косвенных налогов превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                tbD_TAX.Focus()
                Exit Function
            End If
            If Not (IsKontract() AndAlso
                (cmbKODS.Text.Trim = "398" Or cmbKODS.Text.Trim = "051" Or cmbKODS.Text.Trim = "417")) Or
                cmbKODD.Text.Trim <> "02_4" Then
                Beep()
                MsgBox("Дата уплаты косвенных налогов указывается, если:" & vbCrLf & "- УК ( ПС ) внешнеторговый;" & vbCrLf & "- ввоз товаров осуществляется с территории Республики Казахстан, Республики Армения или Киргизской Республики;" & vbCrLf & "- код вида документа 02_4", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                tbD_TAX.Focus()
                Exit Function
            End If
        End If

        ' The statistical-form date must not be in the future and is allowed only for codes 02_3
        ' and 02_4.
        If tbD_PRED_STAT.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_PRED_STAT.Text.Trim) > Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата представления статистической формы учёта перемещения товаров превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                tbD_PRED_STAT.Focus()
                Exit Function
            End If
            If cmbKODD.Text.Trim <> "02_3" AndAlso
               cmbKODD.Text.Trim <> "02_4" Then
                Beep()
                MsgBox("Дата представления статистической формы учёта перемещения товаров указывается только для кодов вида документов 02_3 или 02_4.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                tbD_PRED_STAT.Focus()
                Exit Function
            End If
        End If

        ' - проверка признака chkPR_PDT
        If chkPR_PDT.Checked AndAlso tbPRIM_VBK_GR12.Text.Trim.Length = 0 AndAlso Not chkPR_NOT_CALC.Checked Then
            ' For goods declared in advance with no GR12 data, chkPR_NOT_CALC must be set. If the
            ' user agrees, Check sets the flag itself and validation continues with it on.
            If Question("При предварительном декларировании товаров и отсутствии информации о загрузке из ФТС России необходима установка признака ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"".", "Установить признак?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                chkPR_NOT_CALC.Checked = True
            Else
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                chkPR_NOT_CALC.Focus()
                Exit Function
            End If
        End If

        ' From this cutoff on, promissory-note codes 10_3 and 10_4 without note details only
        ' produce a warning, and focus goes to the button that opens the details.
        If (tbVEKSEL.Text.Trim.Length = 0 And tbD_DOC.Text.Trim.Length > 0 AndAlso
            (cmbKODD.Text.Trim = "10_3" Or cmbKODD.Text.Trim = "10_4") AndAlso
            Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("23.02.2015")) Then
            If Question("Не указана Информация о ценной бумаге (векселе).", "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                btnVEKSEL_Info.Focus()
                Exit Function
            End If
        End If

        ' The processing or repair flag is allowed only with codes 01_3 and 01_4.
        If chkPR_PERERAB.Checked AndAlso cmbKODD.Text.Trim <> "01_3" AndAlso cmbKODD.Text.Trim <> "01_4" Then
            Beep()
            MsgBox("Признак продукта переработки или ремонта оборудования возможно указать только для кодов вида документов 01_3 или 01_4.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo
            chkPR_PERERAB.Focus()
            Exit Function
        End If


        ' The correction sequence number, when entered, must be a positive integer under the same
        ' CInt rounding as the other numeric fields.
        If tbN_KOR.Text.Trim.Length > 0 Then
            Try
                If CInt(Me.tbN_KOR.Text.Trim) <= 0 Then
                    Information("Некорректное значение порядкового номера корректировки.", "", Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbN_KOR.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Information("Некорректное значение порядкового номера корректировки.", "", Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbN_KOR.Focus()
                Exit Function
            End Try
        End If

        ' Under the 138-I form, a correction needs a sequence number once the reference date
        ' reaches the cutoff. The reference is chosen in order: the bank date if present,
        ' otherwise the certificate date, otherwise the document date. A bank date before the
        ' cutoff settles the matter even when the other dates are later.
        If cmbPRIZ_138.SelectedIndex = 1 AndAlso chkKOR.Checked Then
            If tbD_PRED_BANK.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbD_PRED_BANK.Text.Trim) >= Common.FormatDateForEqual("28.12.2015") And tbN_KOR.Text.Trim.Length = 0 Then
                    Information("Для ПД с признаком корректировки и датой представления справки в банк, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать порядковый номер корректировки.", "", Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbN_KOR.Focus()
                    Exit Function
                End If
            ElseIf tbD_PRED.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbD_PRED.Text.Trim) >= Common.FormatDateForEqual("28.12.2015") And tbN_KOR.Text.Trim.Length = 0 Then
                    Information("Для ПД с признаком корректировки и датой справки, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать порядковый номер корректировки.", "", Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbN_KOR.Focus()
                    Exit Function
                End If
            ElseIf tbD_DOC.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("28.12.2015") And tbN_KOR.Text.Trim.Length = 0 Then
                Information("Для ПД с признаком корректировки и датой документа, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать порядковый номер корректировки.", "", Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbN_KOR.Focus()
                Exit Function
            End If
        End If
        'проверка соответсвия ПД Справке 
        If cmbPRIZ_138.SelectedIndex = 2 AndAlso chkKOR.Checked AndAlso tbN_KOR.Text.Length = 0 Then
            ' Under the 181-I form, a missing sequence number on a correction is only a warning.
            If Question("Для корректного формирования ВБК в информации строки с признаком корректировки следует указать порядковый номер корректировки.", "Продолжить выполнение операции?", True) <> Windows.Forms.DialogResult.Yes Then
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbN_KOR.Focus()
                Exit Function
            End If
        ElseIf cmbPRIZ_138.SelectedIndex = 1 AndAlso PR_KOR_SPR_Visible AndAlso chkKOR_SPR.Checked <> chkKOR.Checked Then
            ' Under the 138-I form, when the certificate's correction flag is shown, the row's
            ' correction flag must match chkKOR_SPR. A change of sequence number brings a warning
            ' that the new number will be applied to every document in the certificate. Because
            ' these are ElseIf branches, a flag mismatch is reported before any number change is
            ' considered.
            If chkKOR.Checked Then
                Information("ПД с признаком корректировки записи не может быть включён в СПД, оформленную по 138-И, без признака корректировки.", "", Me.Text)
            Else
                Information("ПД без признака корректировки записи не может быть включён в корректирующую СПД, оформленную по 138-И.", "", Me.Text)
            End If
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            chkKOR.Focus()
            Exit Function
        ElseIf cmbPRIZ_138.SelectedIndex = 1 AndAlso PR_KOR_SPR_Visible AndAlso tbN_KOR_SPR.Text.Trim <> tbN_KOR.Text.Trim Then
            If Question("Внимание!" & vbCrLf &
                "Был изменён порядковый номер корректировки """ & tbN_KOR_SPR.Text.Trim & """. Указанный порядковый номер корректировки будет изменён у всех ПД, входящих в указанную справку.",
                "Продолжить выполнение операции?",
                Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbN_KOR.Focus()
                Exit Function
            End If
        End If

        ' - проверка на исключение из СПД
        ' - _userOperation = Action.Edit AndAlso - т.е. редактирование существующей записи
        ' - SaveNumberSpravki.Trim.Length > 0 - Номер справки у записи до редактирования отличный от пустоты
        ' - SaveNumberSpravki.Trim <> cmbNumberSpravki.Text.Trim - Номер справки у записи до редактирования не равен
        '   текущему значению номера справки, т.е. произошло изменение номера справки при редактировании
        If _userOperation = Action.Edit AndAlso _
            SaveNumberSpravki.Trim.Length > 0 AndAlso _
            SaveNumberSpravki.Trim <> cmbNumberSpravki.Text.Trim Then
            Dim str As String = ""
            ' The warning text depends on two things: whether the row moves to another certificate
            ' or only leaves its old one, and whether index 1 (correcting-certificate wording) or
            ' another index is selected. The user must confirm with Yes, otherwise the number
            ' combo regains focus.
            If cmbNumberSpravki.Text.Trim.Length > 0 Then
                If cmbPRIZ_138.SelectedIndex = 1 Then
                    str = "Данный ПД будет исключён из СПД № " & SaveNumberSpravki & " и включён в СПД № " & cmbNumberSpravki.Text.Trim & ".

Если исключение ПД из СПД № " & SaveNumberSpravki & " связано с поступлением корректирующей СПД на данный ПД, то Вам необходимо выполнить следующие действия:
 1)  добавить новую корректирующую СПД или добавить ПД в существующую корректирующую СПД;
 2)  данному ПД установить признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"", оставив его в составе старой (предыдущей) СПД № " & SaveNumberSpravki & ".
Невыполнение вышеперечисленных действий может привести к искажению информации."
                Else
                    str = "Данный ПД будет исключён из СПД № " & SaveNumberSpravki & " и включён в СПД № " & cmbNumberSpravki.Text.Trim & ".

Если исключение ПД из СПД № " & SaveNumberSpravki & " связано с поступлением СПД, содержащей коррекцию данного ПД, то Вам необходимо выполнить следующие действия:
 1)  добавить новую СПД или добавить ПД в существующую СПД;
 2)  данному ПД установить признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"", оставив его в составе старой (предыдущей) СПД № " & SaveNumberSpravki & ".
Невыполнение вышеперечисленных действий может привести к искажению информации."
                End If

                If Question(str, "Вы действительно хотите исключить данный ПД из СПД № " & _
                       SaveNumberSpravki & " и включить его в СПД № " & _
                       cmbNumberSpravki.Text.Trim & " ?", Me.Text, False) <> Windows.Forms.DialogResult.Yes Then
                    TabSPR_CONFIRM.SelectedTab = TabSprInfo
                    cmbNumberSpravki.Focus()
                    Exit Function
                End If
            Else
                If cmbPRIZ_138.SelectedIndex = 1 Then
                    str = "Данный ПД будет исключён из СПД № " & SaveNumberSpravki & ".

Если исключение ПД из СПД № " & SaveNumberSpravki & " связано с поступлением корректирующей СПД на данный ПД, то Вам необходимо выполнить следующие действия:
 1)  добавить новую корректирующую СПД или добавить ПД в существующую корректирующую СПД;
 2)  данному ПД установить признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"", оставив его в составе старой (предыдущей) СПД № " & SaveNumberSpravki & ".
Невыполнение вышеперечисленных действий может привести к искажению информации."
                Else
                    str = "Данный ПД будет исключён из СПД № " & SaveNumberSpravki & ".

Если исключение ПД из СПД № " & SaveNumberSpravki & " связано с поступлением СПД, сожержащей коррекцию данного ПД, то Вам необходимо выполнить следующие действия:
 1)  добавить новую СПД или добавить ПД в существующую СПД;
 2)  данному ПД установить признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"", оставив его в составе старой (предыдущей) СПД № " & SaveNumberSpravki & ".
Невыполнение вышеперечисленных действий может привести к искажению информации."
                End If

                If Question(str, "Вы действительно хотите исключить данный ПД из СПД № " &
                       SaveNumberSpravki & " ?", Me.Text, False) <> Windows.Forms.DialogResult.Yes Then
                    TabSPR_CONFIRM.SelectedTab = TabSprInfo
                    cmbNumberSpravki.Focus()
                    Exit Function
                End If
            End If
        End If

        ' Under the 181-I form, the date of the previously accepted certificate belongs only to
        ' correcting rows inside a certificate: entering it without those conditions is an error,
        ' and leaving it out when they hold is also an error. When present, it must not be later
        ' than the certificate date or the bank-presentation date.
        If cmbPRIZ_138.SelectedIndex = 2 Then
            If tbD_SPR_PREV.Text.Length > 0 AndAlso (Not chkKOR.Checked Or cmbNumberSpravki.Text.Trim.Length = 0) Then
                Information("Дата заполнения СПД, ранее принятой банком УК, указывается только для корректирующих ПД, включенных в справку.", Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                tbD_SPR_PREV.Focus()
                Exit Function
            ElseIf chkKOR.Checked AndAlso cmbNumberSpravki.Text.Trim.Length > 0 AndAlso tbD_SPR_PREV.Text.Length = 0 Then
                Information("Для корректирующей строки необходимо указать дату заполнения СПД, ранее принятой банком УК.", Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                tbD_SPR_PREV.Focus()
                Exit Function
            End If

            If tbD_SPR_PREV.Text.Length > 0 Then

                If tbD_PRED.Text.Length > 0 AndAlso Common.FormatDateForEqual(tbD_SPR_PREV.Text) > Common.FormatDateForEqual(tbD_PRED.Text) Then
                    Information("Дата заполнения СПД, ранее принятой банком УК, превышает дату заполнения справки.", Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabSprInfo
                    tbD_SPR_PREV.Focus()
                    Exit Function
                End If

                If tbD_PRED_BANK.Text.Length > 0 AndAlso Common.FormatDateForEqual(tbD_SPR_PREV.Text) > Common.FormatDateForEqual(tbD_PRED_BANK.Text) Then
                    Information("Дата заполнения СПД, ранее принятой банком УК, превышает дату представления справки в Банк.", Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabSprInfo
                    tbD_SPR_PREV.Focus()
                    Exit Function
                End If

            End If
        End If

        If chkPR_PROC_PLAT.Checked Then
            ' The interest-payment flag needs contract kind 5. The kind is taken from the
            ' character at index 19 of the PS text when a PS is entered, and from strVID_KONTR
            ' otherwise. For example, a PS text whose twentieth character is 5 passes, and any
            ' other character there fails.
            If Not ((cmbPS.Text.Trim.Trim.Length > 0 AndAlso cmbPS.Text.Trim.Substring(19, 1) = "5") Or (cmbPS.Text.Trim.Trim.Length = 0 AndAlso strVID_KONTR = "5")) Then

                Information("Признак исполнения обязательств в счёт процентных платежей возможно указать для УК (Договора) с кодом вида договора ""5"".", Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                chkPR_PROC_PLAT.Focus()
                Exit Function
            End If
        End If

        If chkPR_NEVOZVR.Checked Then
            ' The non-return flag needs the same contract kind 5.
            If Not ((cmbPS.Text.Trim.Trim.Length > 0 AndAlso
                     cmbPS.Text.Trim.Substring(19, 1) = "5") Or
                    (cmbPS.Text.Trim.Trim.Length = 0 AndAlso
                     strVID_KONTR = "5")) Then

                Information("Признак невозврата возможно указать для УК (Договора) с кодом вида договора ""5"".", Me.Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                chkPR_NEVOZVR.Focus()
                Exit Function
            End If
        End If
        ' The non-return flag also needs document code 13_3; this is checked only after the
        ' contract-kind rule has passed.
        If chkPR_NEVOZVR.Checked AndAlso cmbKODD.Text.Trim <> "13_3" Then
            Information("Признак невозврата возможно указать только для кода вида документа 13_3.", Me.Text)
            TabSPR_CONFIRM.SelectedTab = TabDopInfo
            chkPR_NEVOZVR.Focus()
            Exit Function
        End If

        ' Reached only when every rule above has passed or the user has accepted each warning.
        Return True

    End Function

End Class

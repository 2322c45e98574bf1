' Validates the credit deal passport form and returns True only when all of its checks pass. Check
' walks the fields in a fixed order and stops at the first hard failure: it shows a message box
' (usually after a beep), switches TabPS_Credit to the tab that holds the offending control,
' focuses that control and leaves the function returning False. A few checks are only warnings,
' where the user can choose to continue. Check reads the form fields _dog_id, _dog_npp, _dog_type,
' _userOperation and strKVALK, and uses Common.gBaseDate as the current date. It also changes the
' form: it upper-cases the passport number box and may empty the principal debt box.
#Region "Imports"

Imports System.Data.OleDb

#End Region
Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form


#Region "Правильность заполнения реквизитов и корректность данных"

    ''' <summary>
    ''' The Substring calls further down expect tbN_PS to have at least four characters and tbD_PS
    ''' at least ten. The code reaches them only after Check_Format_PS has accepted the composed
    ''' number, so checks must not be moved above that call.
    ''' </summary>
    Private Function Check() As Boolean

        ' Receives the text that Check_Format_PS reports. That text is shown unchanged when either
        ' passport number check fails.
        Dim strMessage As String = ""
        Dim strCodelib As String
        Dim dblF2_R62_G2 As Double
        ' Counts how many international financial organisation boxes are ticked, for the
        ' mutual-exclusion rules near the end.
        Dim n As Integer

        ' Setting False first means every Exit Function below returns False, and only the final
        ' assignment can make the result True.
        Check = False

        If tbD_PS.Text.Trim.Length > 0 Then
            ' Dates are compared only after both sides pass through Common.FormatDateForEqual,
            ' never as raw dd.MM.yyyy text. A signing date on or after the literal cutoff date
            ' blocks this form entirely, whatever else is filled in.
            If Common.FormatDateForEqual(tbD_PS.Text) >= Common.FormatDateForEqual("01.10.2012") Then
                Beep()
                MsgBox("Начиная с 01.10.2012 ПС оформляется по новой форме с учётом Инструкции Банка России № 138-И.", _
                       MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Text)
                tbD_PS.Focus()
                Exit Function
            End If
        End If

        '*****Проверка правильности реквизитов резидента*****
        If Not CheckResidentRekv() Then Exit Function

        ' The box itself is upper-cased, so the composed number checked next and the value left in
        ' the form are the same text.
        tbN_PS.Text = tbN_PS.Text.ToUpper

        ' The full number is the five parts joined with "/". For example, "06110001", "1234",
        ' "0000", "1" and "0" give "06110001/1234/0000/1/0".
        If Not Check_Format_PS(tbN_PS.Text.Trim & "/" & tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim & "/" & _
                        tbKodContract.Text.Trim & "/" & tbRezerv.Text.Trim, strMessage, False) Then
            Beep()
            MsgBox(strMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Text)
            TabPS_Credit.SelectedTab = TabResidentRekvizit
            tbN_PS.Focus()
            Exit Function
        End If

        ' This is a string comparison of the first four characters, which hold two year digits and
        ' two month digits. "0611…" or "0703…" take the newer branch, where a signing date is
        ' required. "0512…" takes the older branch, where the date must stay empty.
        If tbN_PS.Text.Trim.Substring(0, 4) >= "0611" Then 'проверки для ПС оформленных с 01.11.2006
            If tbD_PS.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует дата подписания ПС.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Text)
                tbD_PS.Focus()
                Exit Function
            Else
                If Common.FormatDateForEqual(tbD_PS.Text.Trim) < Common.FormatDateForEqual("01.11.2006") Then
                    Beep()
                    MsgBox("Дата подписания ПС должна быть не ранее 01 ноября 2006 г.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Text)
                    tbD_PS.Focus()
                    Exit Function
                End If
                ' Common.gBaseDate is formatted as dd.MM.yyyy so that it goes through the same
                ' comparison helper as the typed date.
                If Common.FormatDateForEqual(tbD_PS.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата подписания ПС должна быть не позже текущей даты.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Text)
                    tbD_PS.Focus()
                    Exit Function
                End If
                ' The month and the two-digit year of the date must match the first four
                ' characters of the number. For example, "15.11.2006" gives "11" and "06", and a
                ' number beginning "0611" gives the same pair, so it passes. Because the
                ' conditions are joined with Or, a mismatch in either part fails.
                If tbD_PS.Text.Trim.Substring(3, 2) <> tbN_PS.Text.Trim.Substring(2, 2) Or _
                   tbD_PS.Text.Trim.Substring(8, 2) <> tbN_PS.Text.Trim.Substring(0, 2) Then
                    Beep()
                    MsgBox("Дата подписания ПС должна соответствовать дате в номере ПС.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Text)
                    tbD_PS.Focus()
                    Exit Function
                End If
            End If
        Else
            If tbD_PS.Text.Trim.Length > 0 Then 'проверки для ПС оформленных до 01.11.2006
                Beep()
                MsgBox("По ПС, оформленным до 01.11.2006, дата подписания ПС не заполняется.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Text)
                tbD_PS.Focus()
                Exit Function
            End If
        End If

        ' A zero in either contract key means no contract or supplementary agreement has been
        ' chosen, so focus goes to the contract search button.
        If _dog_id = 0 Or _dog_npp = 0 Then
            Beep()
            MsgBox("Укажите реквизиты Договора (дополнительного соглашения).", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Text)
            TabPS_Credit.SelectedTab = TabContractRekvizit
            btnFindDogovor.Focus()
            Exit Function
        End If

        'проверка соответствия кода вида договора в номере ПС
        If cmbKodContract.Text.Length > 0 And _dog_type.Length > 0 Then
            ' Only the first character of the combo text is compared with _dog_type. A mismatch is
            ' just a warning: only a "No" answer stops the check, and any other answer continues.
            If cmbKodContract.Text.Substring(0, 1) <> _dog_type Then
                If BCCAS.Message.Question("Внимание!" & vbCrLf & vbCrLf & _
                    "Код вида кредитного договора в номере ПС не соответствует коду вида кредитного договора в условиях договора.", _
                    "Продолжить?", Text, True) = Windows.Forms.DialogResult.No Then
                        TabPS_Credit.SelectedTab = TabContractRekvizit
                        btnFindDogovor.Focus()
                        Exit Function
                    End If
            End If
        End If

        '*****Проверка правильности реквизитов ранее оформленного ПС в другом уполномоченном банке*****
        If tbN_PS_DR.Text.Trim.Length > 0 Then
            ' The number of a passport from another bank is checked as one whole string, not
            ' composed from parts like the main number.
            If Not Check_Format_PS(tbN_PS_DR.Text.Trim, strMessage, False) Then
                Beep()
                MsgBox(strMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Text)
                TabPS_Credit.SelectedTab = TabDopInformation
                tbN_PS_DR.Focus()
                Exit Function
            End If
        End If

        'проверка правильности ввода кода ЛИБОР
        If cmbF2_R61_G2.Text.Trim.Length <> 0 Then
            ' Codes shorter than six characters are rejected before the reference lookup.
            If cmbF2_R61_G2.Text.Trim.Length < 6 Then
                Beep()
                MsgBox("Некорректое значение кода ЛИБОР.", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabPaymentCredit
                cmbF2_R61_G2.Focus()
                Exit Function
            End If
            strCodelib = Mid(cmbF2_R61_G2.Text, 1, 3)
            ' FindString returns -1 when no item in the list starts with the given prefix,
            ' ignoring case. For example, typing "ABC123" searches the list for an item beginning
            ' with "ABC".
            If cmbF2_R61_G2.FindString(strCodelib.Trim) < 0 Then
                Beep()
                MsgBox("Некорректое значение кода ЛИБОР. Данный код ЛИБОР отсутствует в справочнике.", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabPaymentCredit
                cmbF2_R61_G2.Focus()
                Exit Function
            End If
        End If

        'проверка правильность ввода задолженности по основному долгу
        If tbF2_R62_G2.Text.Trim.Length <> 0 Then
            Try
                ' A negative principal debt is cleared rather than rejected. If the as-of date is
                ' filled, the check below then reports the amount as missing. Text that CDbl
                ' cannot convert shows a message and focuses the amount field.
                dblF2_R62_G2 = CDbl(tbF2_R62_G2.Text)
                If dblF2_R62_G2 < 0 Then
                    tbF2_R62_G2.Text = ""
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabZadolgnost
                tbF2_R62_G2.Focus()
                Exit Function
            End Try
        End If

        ' This block and the next one together make the debt amount and its as-of date
        ' all-or-nothing, and either one requires a currency code. A currency entered on its own
        ' is not rejected here.
        If tbF2_R62_G2.Text.Trim.Length <> 0 Then
            If cmbF2_R62_G1.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует код валюты цены.", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabZadolgnost
                cmbF2_R62_G1.Focus()
                Exit Function
            End If
            If tbF2_R62_G3_DATE.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует дата, по состоянию на которую указывается задолженность по основному долгу." & vbCrLf & vbCrLf & _
                       "(Укажите дату, предшествующую дате представления резидентом в уполномоченный банк" & vbCrLf & _
                       "паспорта сделки для подписания.)", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabZadolgnost
                tbF2_R62_G3_DATE.Focus()
                Exit Function
            End If
        End If

        ' If the amount was emptied above because it was negative, a filled as-of date now fails
        ' at the missing-amount check.
        If tbF2_R62_G3_DATE.Text.Trim.Length <> 0 Then
            If cmbF2_R62_G1.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует код валюты цены.", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabZadolgnost
                cmbF2_R62_G1.Focus()
                Exit Function
            End If
            If tbF2_R62_G2.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует сумма задолжненности по основному долгу.", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabZadolgnost
                tbF2_R62_G2.Focus()
                Exit Function
            End If
            ' The as-of date may not be later than the base date. Its relation to the signing date
            ' is handled only as a warning at the end of Check.
            If Common.FormatDateForEqual(tbF2_R62_G3_DATE.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата, по состоянию на которую указывается задолженность по основному долгу, должна быть не больше текущей даты.", _
                        MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabZadolgnost
                tbF2_R62_G3_DATE.Focus()
                Exit Function
            End If
        End If

        ' The investment sum must be strictly positive. Zero, a negative value and text CDbl
        ' cannot convert are all rejected, and the Catch path shows the message without a beep.
        If tbF2_R67_SUM.Text.Trim.Length <> 0 Then
            Try
                If CDbl(tbF2_R67_SUM.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Credit.SelectedTab = TabLabelInvestirovanie
                    tbF2_R67_SUM.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabLabelInvestirovanie
                tbF2_R67_SUM.Focus()
                Exit Function
            End Try
        End If

        ' The reissue checks in this block are skipped entirely when the passport number starts
        ' with "#".
        If Mid(tbN_PS.Text.Trim, 1, 1) <> "#" Then
            ' Reissue number and reissue date must come as a pair. This check and the one at the
            ' third step of this block reject each half missing.
            If tbN_PS_MOD.Text.Trim.Length > 0 Then
                If tbD_PS_MOD.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует дата переоформления ПС", MsgBoxStyle.Exclamation, Text)
                    TabPS_Credit.SelectedTab = TabDopInformation
                    tbD_PS_MOD.Focus()
                    Exit Function
                End If
            End If

            If tbN_PS_MOD.Text.Trim.Length > 0 Then
                ' The reissue number is read as an integer and capped at 359. For example, "359"
                ' passes and "360" is rejected.
                If CInt(tbN_PS_MOD.Text.Trim) > 359 Then
                    Beep()
                    MsgBox("Допустимый диапазон номеров переоформления Паспорта сделки с 01 до 359." & vbCrLf & _
                           "Обратитесь к разработчикам за консультацией.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Credit.SelectedTab = TabDopInformation
                    tbN_PS_MOD.Focus()
                    Exit Function
                End If
            End If

            If tbD_PS_MOD.Text.Trim.Length > 0 Then
                If tbN_PS_MOD.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует номер переоформления ПС", MsgBoxStyle.Exclamation, Text)
                    TabPS_Credit.SelectedTab = TabDopInformation
                    tbN_PS_MOD.Focus()
                    Exit Function
                End If
            End If

            ' Because the And fails only when both number and date are empty, and the checks above
            ' already force them to be paired, this message appears only when both are missing.
            If tbD_PRED_PEREOF.Text.Trim.Length > 0 Then
                If tbN_PS_MOD.Text.Trim.Length = 0 And tbD_PS_MOD.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует номер и дата переоформления ПС.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Credit.SelectedTab = TabDopInformation
                    tbN_PS_MOD.Focus()
                    Exit Function
                End If
                If Common.FormatDateForEqual(tbD_PRED_PEREOF.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата последнего представления документов на переоформление" & vbCrLf & _
                    "паспорта сделки должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Credit.SelectedTab = TabDopInformation
                    tbD_PRED_PEREOF.Focus()
                    Exit Function
                End If
                ' The last submission date for reissue may not be later than the reissue date
                ' itself.
                If Common.FormatDateForEqual(tbD_PRED_PEREOF.Text.Trim) > Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) Then

                    Beep()
                    MsgBox("Дата последнего представления документов на переоформление" & vbCrLf & _
                    "паспорта сделки должна быть не больше даты переоформления паспорта сделки.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Credit.SelectedTab = TabDopInformation
                    tbD_PRED_PEREOF.Focus()
                    Exit Function
                End If
            End If

        End If

        '***дата подписания от банка не может быть раньше даты подписания ПС***
        If tbDatePodpisiB.Text.Trim.Length > 0 Then
            ' The bank's signature date may not be earlier than the passport signing date. The
            ' resident signature dates below are checked only against the current date.
            If Common.FormatDateForEqual(tbDatePodpisiB.Text.Trim) < Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                Beep()
                MsgBox("Дата подписи уполномоченным лицом от банка не должна быть ранее даты подписания ПС.", _
                        MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabPodpisi
                tbDatePodpisiB.Focus()
                Exit Function
            End If
        End If

        '***дата подписания от банка и резидента не может быть позже текущей даты***
        If tbDatePodpisiB.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbDatePodpisiB.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата подписи уполномоченным лицом от банка не должна быть позже текущей даты.", _
                        MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabPodpisi
                tbDatePodpisiB.Focus()
                Exit Function
            End If
        End If

        If tbDatePodpisiR1.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbDatePodpisiR1.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата подписи уполномоченным лицом от резидента не должна быть позже текущей даты.", _
                        MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabPodpisi
                tbDatePodpisiR1.Focus()
                Exit Function
            End If
        End If

        If tbDatePodpisiR2.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbDatePodpisiR2.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата подписи уполномоченным лицом от резидента не должна быть позже текущей даты.", _
                        MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabPodpisi
                tbDatePodpisiR2.Focus()
                Exit Function
            End If
        End If

        ' The bank's signatory needs both a position and a name. Each of the two checks rejects
        ' one half missing.
        If tbDOLUpolnomB.Text.Trim.Length = 0 And cmbFIOUpolnomB.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует должность Уполномоченного лица банка.", MsgBoxStyle.Exclamation, Text)
            TabPS_Credit.SelectedTab = TabPodpisi
            tbDOLUpolnomB.Focus()
            Exit Function
        End If

        If tbDOLUpolnomB.Text.Trim.Length > 0 And cmbFIOUpolnomB.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица банка.", MsgBoxStyle.Exclamation, Text)
            TabPS_Credit.SelectedTab = TabPodpisi
            cmbFIOUpolnomB.Focus()
            Exit Function
        End If

        ' For the resident's first and second signatories, only a position without a name is
        ' rejected. A name without a position passes.
        If cmbFIOUpolnomR1.Text.Trim.Length = 0 And tbDOLUpolnomR1.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом первой подписи.", MsgBoxStyle.Exclamation, Text)
            TabPS_Credit.SelectedTab = TabPodpisi
            cmbFIOUpolnomR1.Focus()
            Exit Function
        End If

        If tbDOLUpolnomR2.Text.Trim.Length > 0 And cmbFIOUpolnomR2.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом второй подписи.", MsgBoxStyle.Exclamation, Text)
            TabPS_Credit.SelectedTab = TabPodpisi
            cmbFIOUpolnomR2.Focus()
            Exit Function
        End If

        ' This sits outside the "#" block, so the reissue date is limited by the base date even
        ' when the other reissue checks were skipped.
        If tbD_PS_MOD.Text.Trim.Length <> 0 Then
            If Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата переоформления Паспорта сделки должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabDopInformation
                tbD_PS_MOD.Focus()
                Exit Function
            End If
        End If

        ' A closing date may not be later than the base date, and may not be earlier than the
        ' signing date when a signing date is present.
        If tbD_CLOSE.Text.Trim.Length <> 0 Then
            If Common.FormatDateForEqual(tbD_CLOSE.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата закрытия Паспорта сделки должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabInfClosePs
                tbD_CLOSE.Focus()
                Exit Function
            End If

            If tbD_PS.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbD_CLOSE.Text.Trim) < Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                    Beep()
                    MsgBox("Дата должна быть больше или равна дате оформления ПС.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Credit.SelectedTab = TabInfClosePs
                    tbD_CLOSE.Focus()
                    Exit Function
                End If
            End If

            ' A closing date on or after the cutoff always blocks, and no beep is played. The
            ' message directs the user to convert the passport to the newer form first.
            If Common.FormatDateForEqual(tbD_CLOSE.Text) >= Common.FormatDateForEqual("01.10.2012") Then
                MsgBox("Дата закрытия Паспорта сделки превышает дату вступления в силу Инструкции Банка России № 138-И: 01.10.2012. Перед закрытием Паспорта сделки необходимо выполнить его приведение к форме Инструкции Банка России № 138-И. Режим приведения доступен в контекстном меню списочной формы Паспортов сделок.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabInfClosePs
                tbD_CLOSE.Focus()
                Exit Function
            End If

        End If

        ' Reissue may not come after closure when both dates are filled.
        If tbD_PS_MOD.Text.Trim.Length <> 0 And tbD_CLOSE.Text.Trim.Length <> 0 Then
            If Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) > Common.FormatDateForEqual(tbD_CLOSE.Text.Trim) Then
                Beep()
                MsgBox("Дата переоформления Паспорта сделки не должна превышать Дату закрытия Паспорта сделки.", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabDopInformation
                tbD_PS_MOD.Focus()
                Exit Function
            End If
        End If

        ' The closing date and the closing basis must be filled together. This check and the next
        ' one reject each half missing.
        If (tbD_CLOSE.Text.Trim.Length <> 0 And cmbO_CLOSE.Text.Trim.Length = 0) Then
            Beep()
            MsgBox("Должно быть заполнено основание закрытия Паспорта сделки.", MsgBoxStyle.Exclamation, Text)
            TabPS_Credit.SelectedTab = TabInfClosePs
            cmbO_CLOSE.Focus()
            Exit Function
        End If

        If (tbD_CLOSE.Text.Trim.Length = 0 And cmbO_CLOSE.Text.Trim.Length <> 0) Then
            Beep()
            MsgBox("Должна быть заполнена дата закрытия Паспорта сделки.", MsgBoxStyle.Exclamation, Text)
            TabPS_Credit.SelectedTab = TabInfClosePs
            tbD_CLOSE.Focus()
            Exit Function
        End If

        If cmbO_CLOSE.Text.Trim.Length > 0 Then
            ' The basis text must contain one of the three clause references anywhere in it. For
            ' example, "per 3.18.2" passes. Without one the user is only warned, and only Cancel
            ' stops the check.
            If cmbO_CLOSE.Text.IndexOf("3.18.1") < 0 And cmbO_CLOSE.Text.IndexOf("3.18.2") < 0 And cmbO_CLOSE.Text.IndexOf("3.18.3") < 0 Then
                If MsgBox("В тексте основания закрытия ПС д.б. ссылка на один из перечисленных пунктов:" & vbNewLine &
               "3.18.1" & vbNewLine & "3.18.2" & vbNewLine & "3.18.3" & vbNewLine & vbNewLine & "Продолжить выполнение операции?" & vbNewLine, vbInformation + vbOKCancel, Text) = vbCancel Then
                    TabPS_Credit.SelectedTab = TabInfClosePs
                    cmbO_CLOSE.Focus()
                    Exit Function
                End If
            End If
        End If

        n = 0
        If chkF2_R65_MFK.Checked Then n += 1
        If chkF2_R65_EBRR.Checked Then n += 1
        If chkF2_R65_MB.Checked Then n += 1
        If chkF2_R65_DMFO.Checked Then n += 1
        If chkF2_R65_KRED.Checked Then n += 1
        ' The ElseIf chain runs at most one branch. Contract code "5" rejects any tick, more than
        ' one tick is rejected for any code, and code "6" requires at least one tick. For example,
        ' two ticks with code "1" gives n = 2 and hits the second branch. These branches switch
        ' tab but focus no control.
        If n > 0 And tbKodContract.Text.Trim = "5" Then
            Beep()
            MsgBox("Для данного кода вида кредитного договора не должна проставляться отметка о принадлежности иностранного кредитора к международной финансовой организации.", MsgBoxStyle.Exclamation, Text)
            TabPS_Credit.SelectedTab = TabInOrganization
            Exit Function
        ElseIf n <> 0 And n > 1 Then
            Beep()
            MsgBox("Допускается только одна отметка о принадлежности иностранного кредитора к международной финансовой организации.", MsgBoxStyle.Exclamation, Text)
            TabPS_Credit.SelectedTab = TabInOrganization
            Exit Function
        ElseIf n = 0 And tbKodContract.Text.Trim = "6" Then
            Beep()
            MsgBox("Не заполнена отметка о принадлежности иностранного кредитора к международной финансовой организации.", MsgBoxStyle.Exclamation, Text)
            TabPS_Credit.SelectedTab = TabInOrganization
            Exit Function
        ElseIf _userOperation <> 0 Then
            If strKVALK.Trim <> tbKVALK.Text.Trim Then
                ' DefaultButton2 makes Cancel the default answer. Cancel sends the user to the
                ' debt tab with focus on btnAddZadol, so the write-off and accrual it describes
                ' can be entered.
                If MsgBox("Внимание !" & vbCrLf & vbCrLf & _
                        "Изменился код валюты цены кредитного договора." & vbCrLf & _
                        "Не забудьте выполнить следующие действия: " & vbCrLf & _
                        "1. Уменьшить (списать) текушую задолженность по старой валюте (раздел 6.2);" & vbCrLf & _
                        "2. Увеличить (начислить) начальную задолженность в новой валюте (раздел 6.2)." & vbCrLf & vbCrLf & _
                        "Продолжить коррекцию паспорта сделки ?", _
                        MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, Text) = MsgBoxResult.Cancel Then
                    TabPS_Credit.SelectedTab = TabZadolgnost
                    btnAddZadol.Focus()
                    Exit Function
                End If
            End If
        End If

        ' A closing date for the other bank's passport may not be later than the base date or the
        ' new signing date, and it needs that passport's number.
        If tbD_CLOSE_DR.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_CLOSE_DR.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата закрытия паспорта сделки, ранее оформленного в другом " & vbCrLf & _
                    "уполномоченном банке должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabDopInformation
                tbD_CLOSE_DR.Focus()
                Exit Function
            End If
            If tbD_PS.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbD_CLOSE_DR.Text.Trim) > Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                    Beep()
                    MsgBox("Дата закрытия паспорта сделки, ранее оформленного в другом " & vbCrLf & _
                        "уполномоченном банке, должна быть не больше даты оформления ПС в новом банке.", _
                        MsgBoxStyle.Exclamation, Text)
                    TabPS_Credit.SelectedTab = TabDopInformation
                    tbD_CLOSE_DR.Focus()
                    Exit Function
                End If
            End If
            If tbN_PS_DR.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует номер паспорта сделки, ранее оформленного в другом уполномоченном банке.", _
                    MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabDopInformation
                tbN_PS_DR.Focus()
                Exit Function
            End If
        End If

        ' The document submission date may not be later than the base date or the signing date.
        ' These two failures focus the box without switching tab.
        If tbD_PRED.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_PRED.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата представления документов для подписания ПС в банке" & vbCrLf & _
                    "должна быть не позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                tbD_PRED.Focus()
                Exit Function
            End If
            If tbD_PS.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbD_PRED.Text.Trim) > Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                    Beep()
                    MsgBox("Дата представления документов для подписания ПС в банке" & vbCrLf & _
                        "должна быть не позже даты подписи ПС.", MsgBoxStyle.Exclamation, Text)
                    tbD_PRED.Focus()
                    Exit Function
                End If
            End If
        End If

        If tbD_PS.Text.Trim.Length > 0 And tbF2_R62_G3_DATE.Text.Trim.Length > 0 Then
            ' An as-of debt date later than the signing date is only a warning, and OK lets the
            ' check go on.
            If Common.FormatDateForEqual(tbD_PS.Text) < Common.FormatDateForEqual(tbF2_R62_G3_DATE.Text) Then
                If MsgBox("Дата, по состоянию на которую указывается задолженность по основному долгу," & vbCrLf & _
                    "превышает дату подписания ПС." & vbCrLf & vbCrLf & _
                    "Продолжить выполнение операции?" & vbCrLf, vbInformation + vbOKCancel, Text) = vbCancel Then
                    TabPS_Credit.SelectedTab = TabZadolgnost
                    tbF2_R62_G3_DATE.Focus()
                    Exit Function
                End If
            End If
        End If

        ' This is reached only after every hard check has passed and every warning was accepted.
        Check = True

    End Function

#End Region


End Class

' Validates the PS contract form before it is saved and returns True only when every hard rule
' passes. Check walks the fields tab by tab in a fixed order. At the first error it beeps, shows a
' message, switches TabPS_Contract to the tab holding the bad field, focuses that field and
' returns False. Some checks are only warnings: the user may continue, and the walk goes on from
' there. The checks read form state (_dog_id, _dog_npp, _dog_type, _userOperation, _ps_id,
' _resident_id, sRezerv, PR_PS_MOD_138I), the globals gBaseDate and gBankRegNumber, and database
' lookups through VK and CheckExistU_ISB_ID. The walk can also change field values while it runs.
Imports BCCAS.Authentication
Imports BCCAS.Common
Imports CrystalDecisions.Shared
Imports BCCAS.Data
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the function-name variable Check. It starts as False, and every Exit Function leaves
    ''' it that way. It becomes True only at the final assignment, after all checks have passed or
    ''' their warnings have been accepted. sMessage receives the error text that Check_Format_PS
    ''' reports.
    ''' </summary>
    Private Function Check() As Boolean
        Dim sMessage As String = ""
        Check = False
        ' Empty combo text, or text starting with "<", counts as no contract kind chosen. OrElse
        ' stops Substring from running on an empty string.
        If cmbKodContract.Text.Length = 0 OrElse cmbKodContract.Text.Substring(0, 1) = "<" Then
            cmbKodContract.Focus()
            MsgBox("Укажите код вида контракта.", MsgBoxStyle.Exclamation, Text)
        ElseIf CheckResidentRekv() Then
            If tbRegN1.Text.Trim.Length <> 4 Then
                Beep()
                MsgBox("Вторая часть номера ПС должна состоять из 4 символов.", MsgBoxStyle.Exclamation, Text)
                tbRegN1.Focus()
            ElseIf tbRegN2.Text.Trim.Length <> 4 Then
                Beep()
                MsgBox("Третья часть номера ПС должна состоять из 4 символов.", MsgBoxStyle.Exclamation, Text)
                tbRegN2.Focus()
            Else
                ' The number is written back in upper case before the format check, so the saved
                ' text matches what was validated.
                tbN_PS.Text = tbN_PS.Text.ToUpper
                ' Joins the five parts of the PS number with "/" in this order: number, two
                ' registration parts, contract kind code, fifth part. The whole string is then
                ' checked. The third argument is the inverse of PR_PS_MOD_138I, while the
                ' transfer-number check further down always passes True.
                If Not Check_Format_PS(tbN_PS.Text.Trim & "/" & tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim & "/" & tbKodContract.Text.Trim & "/" & cmbRezerv.Text.Trim, sMessage, Not PR_PS_MOD_138I) Then
                    Beep()
                    MsgBox(sMessage, MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabResidentRekvizit
                    tbN_PS.Focus()
                    Exit Function
                ElseIf FormatDateForEqual(tbD_PS.Text.Trim) >= FormatDateForEqual("01.10.2012") And sRezerv.Trim.Length > 0 And sRezerv.Trim <> cmbRezerv.Text.Trim And cmbRezerv.Text.Trim <> "0" Then
                    If MsgBox("Значение в пятой части номера №ПС не соответствует типу Клиента Банка." & ControlChars.NewLine &
                              "Продолжить?", MsgBoxStyle.OkCancel, Text) = MsgBoxResult.Cancel Then cmbRezerv.Focus() : Exit Function
                End If
                ' The first four characters of the number are compared as text. This matches
                ' numeric order only because both sides are four digits. Numbers at or above the
                ' threshold need a signing date that is no later than gBaseDate. Lower numbers
                ' must leave the date empty, which is handled in the Else branch below.
                If tbN_PS.Text.Trim.Substring(0, 4) >= "0611" Then
                    If tbD_PS.Text.Trim.Length = 0 Then
                        If Mid(tbN_PS.Text.Trim, 1, 1) = "#" Then
                        Else
                            Beep()
                            MsgBox("Отсутствует дата подписания ПС.", MsgBoxStyle.Exclamation, Text)
                            tbD_PS.Focus() : Exit Function
                        End If
                    ElseIf FormatDateForEqual(tbD_PS.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                        Beep()
                        MsgBox("Дата подписания ПС должна быть не позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                        tbD_PS.Focus() : Exit Function
                    ElseIf tbD_PS.Text.Trim.Substring(3, 2) <> tbN_PS.Text.Trim.Substring(2, 2) Or tbD_PS.Text.Trim.Substring(8, 2) <> tbN_PS.Text.Trim.Substring(0, 2) Then
                        ' A mismatch between date and number blocks saving only when the two
                        ' registration parts joined by "/" equal gBankRegNumber. For any other
                        ' registration number it is accepted without a message.
                        If tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim = gBankRegNumber Then
                            Beep()
                            MsgBox("Дата подписания ПС должна соответствовать дате в номере ПС.", MsgBoxStyle.Exclamation, Text)
                            tbD_PS.Focus() : Exit Function
                        End If
                    End If
                Else
                    If tbD_PS.Text.Trim.Length > 0 Then
                        Beep()
                        MsgBox("По ПС, оформленным до 01.11.2006, дата подписания ПС не заполняется.", MsgBoxStyle.Exclamation, Text)
                        tbD_PS.Focus() : Exit Function
                    End If
                End If
                ' The cutoff prefix is built from the literal. Substring(8, 2) gives "12" and
                ' Substring(3, 2) gives "10", so the threshold is "1210". A number starting 1209
                ' must have "0" in the fifth part, and one starting 1210 or later must not.
                If tbN_PS.Text.Trim.Substring(0, 4) >= "01.10.2012".Substring(8, 2) & "01.10.2012".Substring(3, 2) Then
                    If cmbRezerv.Text.Trim = "0" Then
                        Beep()
                        MsgBox("У ПС, оформленных после 01.10.2012, " & " " & _
                               "символ в пятой части номера №ПС должен соответствовать типу Клиента Банка:" & ControlChars.NewLine &
                               "1 – юридическое лицо или его филиал;" & ControlChars.NewLine &
                               "2 – физическое лицо – индивидуальный предприниматель;" & ControlChars.NewLine &
                               "3 – физическое лицо, занимающееся в установленном законодательством РФ порядке частной практикой.", MsgBoxStyle.Exclamation, Text)
                        cmbRezerv.Focus() : Exit Function
                    End If
                Else
                    If cmbRezerv.Text.Trim <> "0" Then
                        Beep()
                        MsgBox("У ПС, оформленных до 01.10.2012, " & " " & _
                               "необходимо указать 0 в пятой части номера №ПС.", MsgBoxStyle.Exclamation, Text)
                        cmbRezerv.Focus() : Exit Function
                    End If
                End If
                ' A zero in either contract key means no contract (agreement) has been picked yet.
                ' The user is sent to the contract tab and its search button.
                If _dog_id = 0 Or _dog_npp = 0 Then
                    Beep()
                    MsgBox("Укажите реквизиты Контракта (дополнительного соглашения).",
                           MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabContractRekvizit
                    btnFindDogovor.Focus()
                    Exit Function
                ElseIf cmbKodContract.Text.Length > 0 AndAlso _dog_type.Length > 0 AndAlso cmbKodContract.Text.Substring(0, 1) <> _dog_type Then
                    If BCCAS.Message.Question("Внимание!" & ControlChars.NewLine & ControlChars.NewLine &
                        "Код вида контракта в номере ПС не соответствует коду вида контракта в условиях договора.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                        TabPS_Contract.SelectedTab = TabContractRekvizit
                        btnFindDogovor.Focus()
                        Exit Function
                    End If
                End If
                ' The transfer PS number is optional. When filled in, it must pass the same format
                ' check with True as the third argument.
                If Len(Trim(tbN_PS_DR.Text)) > 0 Then
                    If Not Check_Format_PS(tbN_PS_DR.Text.Trim, sMessage, True) Then
                        Beep()
                        MsgBox(sMessage, MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabPS_DR
                        tbN_PS_DR.Focus() : Exit Function
                    End If
                End If
                ' From here an ElseIf chain reports only the first failing rule. The remaining
                ' rules live in the closing Else branch and run only when none of these fire.
                If tbNAMEB_OFORM.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует наименование банка, впервые оформившего ПС.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabPerevod
                    tbNAMEB_OFORM.Focus() : Exit Function
                ElseIf tbDOLUpolnomB.Text.Trim.Length = 0 And cmbFIOUpolnomB.Text.Trim.Length > 0 Then
                    Beep()
                    MsgBox("Отсутствует должность Уполномоченного лица банка.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabPodpisi
                    tbDOLUpolnomB.Focus() : Exit Function
                ElseIf tbDOLUpolnomB.Text.Trim.Length > 0 And cmbFIOUpolnomB.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует Ф.И.О. Уполномоченного лица банка.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabPodpisi
                    cmbFIOUpolnomB.Focus() : Exit Function
                ElseIf tbDatePodpisiB.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbDatePodpisiB.Text.Trim) < FormatDateForEqual(tbD_PS.Text.Trim) Then
                    Beep()
                    MsgBox("Дата подписи уполномоченным лицом от банка не должна быть ранее даты подписания ПС.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabPodpisi
                    tbDatePodpisiB.Focus() : Exit Function
                ElseIf tbDatePodpisiB.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbDatePodpisiB.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата подписи уполномоченным лицом от банка не должна быть позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabPodpisi
                    tbDatePodpisiB.Focus() : Exit Function
                ElseIf tbDatePodpisiR1.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbDatePodpisiR1.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата подписи уполномоченным лицом от резидента не должна быть позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabPodpisi
                    tbDatePodpisiR1.Focus() : Exit Function
                ElseIf tbDatePodpisiR2.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbDatePodpisiR2.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата подписи уполномоченным лицом от резидента не должна быть позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabPodpisi
                    tbDatePodpisiR2.Focus() : Exit Function
                ElseIf tbDOLUpolnomB.Text.Trim.Length = 0 And cmbFIOUpolnomB.Text.Trim.Length > 0 Then
                    Beep()
                    MsgBox("Отсутствует должность Уполномоченного лица банка.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabPodpisi
                    tbDOLUpolnomB.Focus() : Exit Function
                ElseIf tbDOLUpolnomB.Text.Trim.Length > 0 And cmbFIOUpolnomB.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует Ф.И.О. Уполномоченного лица банка.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabPodpisi
                    cmbFIOUpolnomB.Focus() : Exit Function
                ElseIf cmbFIOUpolnomR1.Text.Trim.Length = 0 And tbDOLUpolnomR1.Text.Trim.Length > 0 Then
                    Beep()
                    MsgBox("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом первой подписи.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabPodpisi
                    cmbFIOUpolnomR1.Focus() : Exit Function
                ElseIf tbDOLUpolnomR2.Text.Trim.Length > 0 And cmbFIOUpolnomR2.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом второй подписи.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabPodpisi
                    cmbFIOUpolnomR2.Focus() : Exit Function
                Else
                    ' The document submission date is optional. When present, it may not be after
                    ' gBaseDate. It is also compared against either the PS date or the latest
                    ' transfer date, depending on the transfer grid.
                    If tbD_PRED.Text.Trim.Length > 0 Then
                        If FormatDateForEqual(tbD_PRED.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                            Beep()
                            MsgBox("Дата представления документов для оформления (принятия на обслуживание) ПС" & ControlChars.NewLine &
                                   "должна быть не позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                            tbD_PRED.Focus() : Exit Function
                        End If
                        ' dPEREVOD holds the acceptance date from the last transfer grid row, or
                        ' "" when the grid is empty or that row has no date. When empty, the
                        ' submission date is compared with the PS signing date. Otherwise it is
                        ' compared with that acceptance date.
                        Dim dPEREVOD As String = ""
                        If GridPerevod.RowCount > 0 Then
                            dPEREVOD = GridPerevod.Item("D_OFORM_PEREVOD", GridPerevod.Rows.Count - 1).FormattedValue.ToString.Trim
                        End If
                        If tbD_PS.Text.Trim.Length > 0 AndAlso dPEREVOD.Length = 0 AndAlso FormatDateForEqual(tbD_PRED.Text.Trim) > FormatDateForEqual(tbD_PS.Text.Trim) Then
                            Beep()
                            MsgBox("Дата представления документов для оформления ПС" & ControlChars.NewLine &
                                   "должна быть не позже даты подписи ПС.", MsgBoxStyle.Exclamation, Text)
                            tbD_PRED.Focus() : Exit Function
                        ElseIf dPEREVOD.Length > 0 AndAlso FormatDateForEqual(tbD_PRED.Text.Trim) > FormatDateForEqual(dPEREVOD) Then
                            Beep()
                            MsgBox("Дата представления документов для принятия на обслуживание ПС" & ControlChars.NewLine &
                                   "должна быть не позже даты принятия ПС на обслуживание.", MsgBoxStyle.Exclamation, Text)
                            tbD_PRED.Focus() : Exit Function
                        End If
                    End If
                    If tbNAMEB_OFORM.Text.Trim.Length = 0 Then
                        Beep()
                        MsgBox("Отсутствует наименование банка, впервые оформившего ПС.", MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabPerevod
                        tbNAMEB_OFORM.Focus() : Exit Function
                    End If
                    ' The transfer grid must have no acceptance date in its first row and a date
                    ' in every later row. With three rows, row 1 must be blank and rows 2 and 3
                    ' must be dated. Any row whose PR_PS shows empty must also have a closing
                    ' reason and a closing date.
                    For Each row As DataGridViewRow In GridPerevod.Rows
                        If row.Index + 1 = 1 And row.Cells("D_OFORM_PEREVOD").FormattedValue.ToString().Trim.Length > 0 Then
                            Beep()
                            MsgBox("Дата принятия ПС при его переводе в первой строке должна отсутствовать.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabPerevod
                            ' SetCurrentRow points the grid at the offending row before the
                            ' matching edit control gets focus.
                            GridPerevod.SetCurrentRow(row.Index)
                            tbD_OFORM_PEREVOD.Focus() : Exit Function
                        ElseIf row.Index + 1 > 1 And row.Cells("D_OFORM_PEREVOD").FormattedValue.ToString().Trim.Length = 0 Then
                            Beep()
                            MsgBox("Укажите дату принятия ПС при его переводе в " & (row.Index + 1).ToString & " строке.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabPerevod
                            GridPerevod.SetCurrentRow(row.Index)
                            tbD_OFORM_PEREVOD.Focus() : Exit Function
                        End If
                        If row.Cells("PR_PS").FormattedValue.ToString.Trim.Length = 0 Then
                            If row.Cells("O_CLOSE").FormattedValue.ToString.Trim.Length = 0 Then
                                Beep()
                                MsgBox("Должно быть заполнено основание закрытия ПC.", MsgBoxStyle.Exclamation, Text)
                                TabPS_Contract.SelectedTab = TabPerevod
                                GridPerevod.SetCurrentRow(row.Index)
                                cmbO_CLOSE.Focus()
                                Check = False
                                Exit Function
                            ElseIf row.Cells("D_CLOSE").FormattedValue.ToString.Trim.Length = 0 Then
                                Beep()
                                MsgBox("Должна быть заполнена дата закрытия ПC.", MsgBoxStyle.Exclamation, Text)
                                TabPS_Contract.SelectedTab = TabPerevod
                                GridPerevod.SetCurrentRow(row.Index)
                                tbD_CLOSE.Focus()
                                Check = False
                                Exit Function
                            End If
                        End If
                    Next
                    ' Finds the first grid row whose raw PR_PS Value is not blank and takes that
                    ' row's formatted D_CLOSE. The loop above tested FormattedValue instead. When
                    ' no row matches, FirstOrDefault yields Nothing and Convert.ToString turns it
                    ' into "", so Trim below cannot fail.
                    Dim firstCloseDate = Convert.ToString(GridPerevod.Rows.Cast(Of DataGridViewRow)().
                                                Where(Function(r) Not String.IsNullOrWhiteSpace(Convert.ToString(r.Cells("PR_PS").Value))).Select(Function(r) r.Cells("D_CLOSE").FormattedValue).FirstOrDefault())
                    ' AndAlso keeps the database query VK.PS_CHECK_EXIST_PD_9_1_2 from running
                    ' unless a close date earlier than the cutoff exists and the operation is not
                    ' Insert. The result is a warning, and OK continues.
                    If firstCloseDate.Trim.Length > 0 AndAlso FormatDateForEqual(firstCloseDate.Trim) < FormatDateForEqual("22.07.2017") AndAlso
                        _userOperation <> Action.Insert AndAlso VK.PS_CHECK_EXIST_PD_9_1_2(BCCAS.Current.Bank.ID.ToString, _resident_id.ToString, _ps_id.ToString) Then
                        If MsgBox("Внимание!" & ControlChars.NewLine & ControlChars.NewLine &
                                    "У данного ПС присутствуют ПД с не заполненной Датой представления статистической формы учёта перемещения товаров." & ControlChars.NewLine & ControlChars.NewLine & ControlChars.NewLine &
                                    "Продолжить выполнение операции?" & ControlChars.NewLine & ControlChars.NewLine, MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Cancel Then
                            TabPS_Contract.SelectedTab = TabPerevod
                            tbD_CLOSE.Focus()
                            Exit Function
                        End If
                    End If
                    ' The permit fields are all or nothing. Filling any one of the five makes all
                    ' of them required. They are checked in this order: currency, number, issue
                    ' date, issue date not after gBaseDate, sum, positive sum, end date, end date
                    ' not before issue date.
                    If tbN_RAZR.Text.Trim.Length > 0 Or tbD_RAZR.Text.Trim.Length > 0 Or
                      tbSUM_RAZR.Text.Trim.Length > 0 Or tbDEND.Text.Trim.Length > 0 Or
                      tbVALKRazr.Text.Trim.Length > 0 Then
                        If tbVALKRazr.Text.Trim.Length = 0 Then
                            Beep()
                            MsgBox("Отсутствует код валюты цены разрешения.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabVBK
                            tbVALKRazr.Focus() : Exit Function
                        ElseIf tbN_RAZR.Text.Trim.Length = 0 Then
                            Beep()
                            MsgBox("Отсутствует номер разрешения.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabVBK
                            tbN_RAZR.Focus() : Exit Function
                        ElseIf tbD_RAZR.Text.Trim.Length = 0 Then
                            Beep()
                            MsgBox("Отсутствует дата выдачи разрешения.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabVBK
                            tbD_RAZR.Focus() : Exit Function
                        ElseIf FormatDateForEqual(tbD_RAZR.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                            Beep()
                            MsgBox("Дата выдачи разрешения должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabVBK
                            tbD_RAZR.Focus() : Exit Function
                        ElseIf tbSUM_RAZR.Text.Trim.Length = 0 Then
                            Beep()
                            MsgBox("Отсутствует сумма разрешения в валюте контракта.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabVBK
                            tbSUM_RAZR.Focus() : Exit Function
                        Else
                            Try
                                ' If CDbl cannot parse the sum, the Catch reports it in the same
                                ' way and ends the check with False.
                                If CDbl(tbSUM_RAZR.Text) <= 0 Then
                                    Beep()
                                    MsgBox("Некорректное значение суммы разрешения.", MsgBoxStyle.Exclamation, Text)
                                    TabPS_Contract.SelectedTab = TabVBK
                                    tbSUM_RAZR.Focus() : Exit Function
                                End If
                            Catch ex As Exception
                                Beep()
                                MsgBox("Некорректное значение суммы разрешения.", MsgBoxStyle.Exclamation, Text)
                                TabPS_Contract.SelectedTab = TabVBK
                                tbSUM_RAZR.Focus() : Exit Function
                            End Try
                        End If
                        ' The end-date comparison uses the untrimmed text of both boxes, unlike
                        ' the trimmed reads above.
                        If tbDEND.Text.Trim.Length = 0 Then
                            Beep()
                            MsgBox("Некорректная дата окончания действия разрешения.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabVBK
                            tbDEND.Focus() : Exit Function
                        ElseIf FormatDateForEqual(tbDEND.Text) < FormatDateForEqual(tbD_RAZR.Text) Then
                            Beep()
                            MsgBox("Дата выдачи разрешения должна быть не позже даты окончания действия разрешения.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabVBK
                            tbD_RAZR.Focus() : Exit Function
                        End If
                    End If
                    ' Runs after the permit checks and changes the form instead of rejecting it.
                    ' Yes copies the contract currency into the permit currency. No clears all
                    ' five permit fields. Either way validation continues without re-running the
                    ' permit checks.
                    If tbVALKRazr.Text.Trim <> tbKVALK.Text.Trim And tbVALKRazr.Text.Trim.Length > 0 Then
                        If MsgBox("Код валюты цены разрешения не соответствует коду валюты цены контракта." &
                                  " " & "Изменить код валюты цены разрешения (в противном случае информация о разрешении будет удалена)?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.Yes Then
                            tbVALKRazr.Text = tbKVALK.Text.Trim
                        Else
                            tbVALKRazr.Text = "" : tbN_RAZR.Text = "" : tbD_RAZR.Text = "" : tbSUM_RAZR.Text = "" : tbDEND.Text = ""
                        End If
                    End If
                    ' A missing submission method is only a warning. Choosing Yes does not save
                    ' the case, though: the pairing rule just below still blocks it when a
                    ' submission date is filled in.
                    If cmbTYPE_DOC_PRED.Text.Trim.Length = 0 Then
                        Beep()
                        If MsgBox("Отсутствует способ представления резидентом документов для оформления (переоформления, принятия на обслуживание, закрытия) ПС." & ControlChars.NewLine &
                               "Продолжить?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then
                            TabPS_Contract.SelectedTab = TabDopInformation
                            cmbTYPE_DOC_PRED.Focus() : Exit Function
                        End If
                    End If
                    ' The submission method and the submission date must be both filled or both
                    ' empty.
                    If cmbTYPE_DOC_PRED.Text.Trim.Length = 0 And tbDATE_DOC_PRED.Text.Trim.Length > 0 Then
                        Beep()
                        MsgBox("Отсутствует способ представления резидентом документов для оформления (переоформления, принятия на обслуживание, закрытия) ПС.", MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabDopInformation
                        cmbTYPE_DOC_PRED.Focus() : Exit Function
                    ElseIf tbDATE_DOC_PRED.Text.Trim.Length = 0 And cmbTYPE_DOC_PRED.Text.Trim.Length > 0 Then
                        Beep()
                        MsgBox("Отсутствует дата представления резидентом документов для оформления (переоформления, принятия на обслуживание, закрытия) ПС.", MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabDopInformation
                        tbDATE_DOC_PRED.Focus() : Exit Function
                    End If
                    If tbDATE_DOC_PRED.Text.Trim.Length > 0 Then
                        If FormatDateForEqual(tbDATE_DOC_PRED.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                            Beep()
                            MsgBox("Дата представления резидентом документов для оформления (переоформления, принятия на обслуживание, закрытия) ПС" & ControlChars.NewLine &
                                   "должна быть не позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabDopInformation
                            tbDATE_DOC_PRED.Focus() : Exit Function
                        End If
                        ' Applies only when inserting and the registration parts joined by "/"
                        ' equal gBankRegNumber. The resident's submission date must then equal the
                        ' bank submission date. Focus goes to the bank date field, tbD_PRED, not
                        ' this one.
                        If _userOperation = Action.Insert And tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim = gBankRegNumber AndAlso
                                FormatDateForEqual(tbDATE_DOC_PRED.Text.Trim) <> FormatDateForEqual(tbD_PRED.Text.Trim) Then
                            Beep()
                            MsgBox("Дата представления резидентом документов для оформления (переоформления, принятия на обслуживание, закрытия) ПС" & ControlChars.NewLine &
                                      "должна быть равна дате представления документов для оформления ПС в банке.", vbExclamation, Text)
                            TabPS_Contract.SelectedTab = TabDopInformation
                            tbD_PRED.Focus() : Exit Function
                        End If
                    End If
                    ' The sending method and the sending date must be both filled or both empty.
                    ' The submission date may not come after the sending date.
                    If cmbTYPE_PS_NAPRAV.Text.Trim.Length > 0 And tbDATE_PS_NAPRAV.Text.Trim.Length = 0 Then
                        Beep()
                        MsgBox("Отсутствует дата направления резиденту оформленного (переоформленного, принятого на обслуживание, закрытого) ПС.", MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabDopInformation
                        tbDATE_PS_NAPRAV.Focus() : Exit Function
                    ElseIf cmbTYPE_PS_NAPRAV.Text.Trim.Length = 0 And tbDATE_PS_NAPRAV.Text.Trim.Length > 0 Then
                        Beep()
                        MsgBox("Отсутствует способ направления резиденту оформленного (переоформленного, принятого на обслуживание, закрытого) ПС.", MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabDopInformation
                        cmbTYPE_PS_NAPRAV.Focus() : Exit Function
                    End If
                    If tbDATE_DOC_PRED.Text.Length > 0 And tbDATE_PS_NAPRAV.Text.Length > 0 AndAlso FormatDateForEqual(tbDATE_DOC_PRED.Text) > FormatDateForEqual(tbDATE_PS_NAPRAV.Text) Then
                        Beep()
                        MsgBox("Дата представления резидентом документов для оформления (переоформления, принятия на обслуживание, закрытия) ПС" & ControlChars.NewLine &
                                "не должна превышать дату направления резиденту оформленного (переоформленного, принятого на обслуживание, закрытого) ПС.", MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabDopInformation
                        tbDATE_DOC_PRED.Focus() : Exit Function
                    End If
                    ' The contract draft date may not be after gBaseDate, after the signed
                    ' contract date, or after the PS signing date. The signed date and the PS date
                    ' are compared only when they are filled in.
                    If tbD_PRED_PROJECT_DOG.Text.Trim.Length > 0 Then
                        If FormatDateForEqual(tbD_PRED_PROJECT_DOG.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                            Beep()
                            MsgBox("Дата представления проекта договора для оформления ПС" & ControlChars.NewLine &
                                   "должна быть не позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabDopInformation
                            tbD_PRED_PROJECT_DOG.Focus() : Exit Function
                        ElseIf tbD_PRED_SIGNED_DOG.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbD_PRED_PROJECT_DOG.Text.Trim) > FormatDateForEqual(tbD_PRED_SIGNED_DOG.Text.Trim) Then
                            Beep()
                            MsgBox("Дата представления проекта договора для оформления ПС" & ControlChars.NewLine &
                                   "должна быть не позже даты представления подписанного договора при оформлении ПС по проекту договора.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabDopInformation
                            tbD_PRED_PROJECT_DOG.Focus() : Exit Function
                        ElseIf tbD_PS.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbD_PRED_PROJECT_DOG.Text.Trim) > FormatDateForEqual(tbD_PS.Text.Trim) Then
                            Beep()
                            MsgBox("Дата представления проекта договора для оформления ПС" & ControlChars.NewLine &
                                   "должна быть не позже даты оформления ПС.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabDopInformation
                            tbD_PRED_PROJECT_DOG.Focus() : Exit Function
                        End If
                    End If
                    ' The signed contract date is allowed only when a draft date is present, and
                    ' it may not be after gBaseDate.
                    If tbD_PRED_SIGNED_DOG.Text.Trim.Length > 0 Then
                        If tbD_PRED_PROJECT_DOG.Text.Trim.Length = 0 Then
                            Beep()
                            MsgBox("Дата представления подписанного договора при оформлении ПС по проекту договора заполняется," & ControlChars.NewLine &
                                   "если заполнено поле Дата представления проекта договора для оформления ПС.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabDopInformation
                            tbD_PRED_SIGNED_DOG.Focus() : Exit Function
                        ElseIf FormatDateForEqual(tbD_PRED_SIGNED_DOG.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                            Beep()
                            MsgBox("Дата представления подписанного договора при оформлении ПС по проекту договора" & ControlChars.NewLine &
                                   "должна быть не позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabDopInformation
                            tbD_PRED_SIGNED_DOG.Focus() : Exit Function
                        End If
                    End If
                    If tbKod.Text.Trim.Length > 0 Then
                        Dim bError As Boolean = False
                        Dim sOKSMT_LAT As String = ""
                        ' OKSMT_GetName sets bError through its ByRef argument. When it comes back
                        ' True, the non-resident's country is treated as high risk and a warning
                        ' is shown. Cancel sends the user to the partner tab. The Latin name it
                        ' returns is not used here.
                        VK.OKSMT_GetName(tbKod.Text.Trim, sOKSMT_LAT, bError)
                        If bError = True Then
                            If MsgBox("Внимание!" & ControlChars.NewLine & ControlChars.NewLine &
                                                  "Страна нерезидента входит в перечень стран с повышенным уровнем риска." & ControlChars.NewLine & ControlChars.NewLine & ControlChars.NewLine &
                                                  "Продолжить выполнение операции?" & ControlChars.NewLine & ControlChars.NewLine, MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Cancel Then
                                TabPS_Contract.SelectedTab = TabIn_PartnerRekvizit
                                tbInPartner.Focus()
                                Exit Function
                            End If
                        End If
                    End If
                    If tbU_ISB_ID.Text.Trim.Length > 0 Then
                        ' Asks the database whether another PS already uses this external-system
                        ' identifier. The call passes whether this is an insert and the current
                        ' _ps_id, and a True result rejects the save.
                        If CheckExistU_ISB_ID(BCCAS.Current.Bank.ID.ToString, (_userOperation = Action.Insert), tbU_ISB_ID.Text.Trim, _ps_id.ToString) Then
                            Beep()
                            MsgBox("В базе данных уже существует ПС с указанным уникальным идентификатором во внешней информационной системе.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabDopInformation
                            tbU_ISB_ID.Focus()
                            Exit Function
                        End If
                    End If
                End If
                ' Reached only after every nested check has passed or the user has chosen to
                ' continue past each warning.
                Check = True
            End If
        End If
    End Function

End Class

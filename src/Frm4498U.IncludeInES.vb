' Decides whether a change to a violation row's inclusion mark in the ES gets saved. For
' system-recommended 173-ФЗ violations, it also handles the related subsection IV.I and IV.II
' records when the mark is removed. IncludeInES reads the period from cmbMonth and cmbYear. It
' then asks EXISTS_D_SENT_PS_IV_I and EXISTS_D_SENT_PS_IV_II whether records with a fixed transfer
' date exist, and if so warns the user before the RESET_D_SENT_* calls run. The form-level fields
' intForAll and intChoos carry the user's answers across successive calls, so one confirmation can
' serve several rows. The row is then marked through SetSelect_173_FZ_ForSeveralRow and stored by
' SaveSelectionOneRow.
Partial Public Class Frm4498U
    Inherits System.Windows.Forms.Form

#Region "Functions"
    ''' <summary>
    ''' blnPR_IN is the requested mark: True to include the row in the ES, False to remove it. The
    ''' function always returns True, so a caller cannot tell from the result whether the row was
    ''' saved or the user cancelled.
    ''' </summary>
    Private Function IncludeInES(ByVal Row As DataGridViewRow, ByVal blnPR_IN As Boolean) As Boolean
        
        ' EXISTS is 1 only when one of the existence checks returns 1. A skipped check leaves 0,
        ' which lets the mark be removed without a prompt.
        Dim EXISTS As Integer
        Dim VIOLATION_NAME As String = ""
        Dim blnIncludeInES As Boolean = False
        Dim strMONTH_IN As String
        Dim strYEAR_IN As String
        
        ' The month is the 1-based combo index padded to two digits: index 2 gives "3" and then
        ' "03", while index 10 gives "11" unchanged. Year and month are passed to both single-row
        ' reset calls.
        strMONTH_IN = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        strYEAR_IN = cmbYear.Text.Trim
        ' If either cell is DBNull, blnIncludeInES stays False and nothing is saved for this row.
        If Not IsDBNull(Row.Cells("N_ACCEPT_AKT").Value) And Not IsDBNull(Row.Cells("N_PUNKT").Value) Then
            If (Row.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper() = "173-ФЗ" And _
                (Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 1" Or _
                Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 2" Or _
                Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" Or _
                Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 24, ЧАСТЬ 4")) Then
                'во вкладке раздел 4 включаем в ЭС только: 173-ФЗ статья 19, части 1(пункты 1,2,3) и 24 (часть 4)
                'ОТМЕТКА С НАРУШЕНИЯ СНИМАЕТСЯ для всех автоматически выявленных нарушений 
                If blnPR_IN = False Then
                    ' And binds tighter than Or in VB, so the PS_IV_I_ID null test belongs only to
                    ' the article 19 point 3 alternative. Rows not recommended by the system skip
                    ' the check and get EXISTS 0.
                    If Row.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper() = "РЕКОМЕНДОВАНО СИСТЕМОЙ" And _
                        Row.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper() = "173-ФЗ" And _
                        (Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 1" Or Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 24, ЧАСТЬ 4" Or Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" And Not IsDBNull(Row.Cells("PS_IV_I_ID").Value)) Then
                        'Проверка существования записей в подразделе 
                        EXISTS = EXISTS_D_SENT_PS_IV_I(Convert.ToInt64(Row.Cells("RESIDENT_ID").FormattedValue), Convert.ToInt64(Row.Cells("SPR_PS_ID").FormattedValue), Convert.ToInt64(Row.Cells("PS_IV_I_ID").FormattedValue))
                    Else
                        EXISTS = 0
                    End If
                    ' The IV.II check runs only when IV.I found nothing. For point 3 with both IDs
                    ' filled, IV.I is tried first. As above, the PS_IV_II_ID null test belongs
                    ' only to the point 3 alternative.
                    If EXISTS <> 1 Then
                        If Row.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper() = "РЕКОМЕНДОВАНО СИСТЕМОЙ" And _
                            Row.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper() = "173-ФЗ" And _
                            (Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 2" Or Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" And Not IsDBNull(Row.Cells("PS_IV_II_ID").Value)) Then
                            EXISTS = EXISTS_D_SENT_PS_IV_II(Convert.ToInt64(Row.Cells("RESIDENT_ID").FormattedValue), Convert.ToInt64(Row.Cells("SPR_PS_ID").FormattedValue), Convert.ToInt64(Row.Cells("PS_IV_II_ID").FormattedValue))
                        Else
                            EXISTS = 0
                        End If
                    End If
                    ' A found record means unmarking will delete records that already carry a
                    ' transfer date, so the user must confirm first. VIOLATION_NAME only labels
                    ' the subsection in the warning text.
                    If EXISTS = 1 Then
                        If Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 1" Or Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 24, ЧАСТЬ 4" Then
                            VIOLATION_NAME = "IV.I ВБК по контракту"
                        ElseIf Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 2" Then
                            VIOLATION_NAME = "IV.II ВБК по контракту"
                        ElseIf Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" Then
                            ' For point 3 the label follows which ID the row carries: a filled
                            ' PS_IV_I_ID gives V.I, otherwise V.II.
                            If Not IsDBNull(Row.Cells("PS_IV_I_ID").Value) Then
                                VIOLATION_NAME = "V.I ВБК по кредиту"
                            Else
                                VIOLATION_NAME = "V.II ВБК по кредиту"
                            End If
                        End If
                        ' The warning is shown only while intForAll is -1 or No, and its answer is
                        ' kept in intChoos. After the user answers Yes to applying it to all,
                        ' later calls skip both prompts and reuse the stored intChoos.
                        If intForAll = -1 Or intForAll = MsgBoxResult.No Then
                            intChoos = MsgBox("Внимание!" & vbNewLine & vbNewLine & _
                                     "По нарушению 173-ФЗ, с которого Вы хотите снять отметку о включении нарушения в ЭС, в подразделе " & VIOLATION_NAME & " существуют запись или несколько записей (в случае совпадения Даты нарушения и Кода валюты контракта (договора)) с зафиксированной датой передачи информации в орган валютного контроля." & vbNewLine & _
                                     "При снятии отметки о включении нарушения в ЭС  будут удалены все записи в подразделе " & VIOLATION_NAME & " по данному нарушению (с одинаковыми Датой нарушения и Кодом валюты контракта (договора))." & vbNewLine & _
                                     "Данное нарушение 173-ФЗ будет рекомендовано при следующем автоматическом выявлении нарушений." & vbNewLine & vbNewLine & _
                                     "Вы действительно хотите снять отметку о включении нарушения в ЭС?" & vbNewLine & vbNewLine & _
                                     "Для подтверждения операции нажмите кнопку ""Ок""." & vbNewLine & _
                                     "Для отказа от операции нажмите кнопку ""Отмена""." & vbNewLine, _
                            MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, _
                                "Снятие отметки с нарушения")
                            ' Inside this block intForAll is -1 or No, neither equal to Ok, so the
                            ' Yes/No question follows each shown warning.
                            If intForAll <> MsgBoxResult.Ok Then
                                intForAll = MsgBox("Применить для всех нарушений 173-ФЗ?" & vbNewLine, _
                                        MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, _
                                        "Снятие отметки с нарушения")
                            End If
                        End If
                        ' On Cancel, blnIncludeInES stays False, so the row keeps its mark and
                        ' SaveSelectionOneRow is not called.
                        If intChoos = MsgBoxResult.Ok Then
                            If Row.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper() = "РЕКОМЕНДОВАНО СИСТЕМОЙ" And _
                                Row.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper() = "173-ФЗ" And _
                                (Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 1" Or Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 24, ЧАСТЬ 4" Or Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" And Not IsDBNull(Row.Cells("PS_IV_I_ID").Value)) Then
                                ' Uses the same condition as the IV.I existence check. When the
                                ' single-row reset returns 0, RESET_D_SENT_PS_IV_I_ForSeveralRow
                                ' is called with the whole row.
                                If RESET_D_SENT_PS_IV_I(Convert.ToInt64(Row.Cells("RESIDENT_ID").FormattedValue), _
                                                        Convert.ToInt64(Row.Cells("SPR_PS_ID").FormattedValue), _
                                                        Convert.ToInt64(Row.Cells("PS_IV_I_ID").FormattedValue), _
                                                        Convert.ToInt64(Row.Cells("VIOLATION_ID").FormattedValue), _
                                                        Convert.ToInt64(Row.Cells("VIOLATION_NPP").FormattedValue), strYEAR_IN, strMONTH_IN) = 0 Then
                                    RESET_D_SENT_PS_IV_I_ForSeveralRow(Row)
                                End If
                            End If
                            If Row.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper() = "РЕКОМЕНДОВАНО СИСТЕМОЙ" And _
                                Row.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper() = "173-ФЗ" And _
                                (Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 2" Or Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" And Not IsDBNull(Row.Cells("PS_IV_II_ID").Value)) Then
                                ' This If is independent of the IV.I block, so for point 3 with
                                ' both IDs filled both resets can run. As with IV.I, a result of 0
                                ' leads to the ForSeveralRow variant.
                                If RESET_D_SENT_PS_IV_II(Convert.ToInt64(Row.Cells("RESIDENT_ID").FormattedValue), _
                                                         Convert.ToInt64(Row.Cells("SPR_PS_ID").FormattedValue), _
                                                         Convert.ToInt64(Row.Cells("PS_IV_II_ID").FormattedValue), _
                                                         Convert.ToInt64(Row.Cells("VIOLATION_ID").FormattedValue), _
                                                         Convert.ToInt64(Row.Cells("VIOLATION_NPP").FormattedValue), strYEAR_IN, strMONTH_IN) = 0 Then
                                    RESET_D_SENT_PS_IV_II_ForSeveralRow(Row)
                                End If
                            End If
                            ' The 173-ФЗ selection is cleared only after the confirmed resets have
                            ' run.
                            SetSelect_173_FZ_ForSeveralRow(Row, False)
                            blnIncludeInES = True
                        End If
                    Else
                        ' No record with a transfer date was found, so the mark is removed without
                        ' asking.
                        SetSelect_173_FZ_ForSeveralRow(Row, False)
                        blnIncludeInES = True
                    End If
                Else
                    ' Including a row needs no check of subsection records.
                    SetSelect_173_FZ_ForSeveralRow(Row, True)
                    blnIncludeInES = True
                End If
            Else
                ' Rows outside the listed 173-ФЗ points are saved without any subsection handling.
                blnIncludeInES = True
            End If
        End If
        If blnIncludeInES = True Then
            ' Stores the requested mark together with the row's trimmed RESIDENT_ID, VIOLATION_ID
            ' and VIOLATION_NPP text.
            SaveSelectionOneRow(blnPR_IN, Row.Cells("RESIDENT_ID").FormattedValue.ToString.Trim, Row.Cells("VIOLATION_ID").FormattedValue.ToString.Trim, Row.Cells("VIOLATION_NPP").FormattedValue.ToString.Trim)
        End If
        Return True
    End Function
#End Region

End Class

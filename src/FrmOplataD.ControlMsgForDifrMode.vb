' Shows optional warnings before a payment record on this form is saved. Each warning is chosen by
' a message type and reads the form's combo boxes and text boxes. ControlMsgForDifrMode sends each
' type to one of the form's check functions or to an inline test. If the check fails it shows an
' OK/Cancel prompt, and OK turns the outcome back to True. The caller's REC flag carries the
' result in and out, so for any type whose preconditions are not met, the value passed in comes
' back unchanged.
Imports System.Data.OleDb
Imports BCCAS
Imports BCCAS.Data
Imports ClosedXML.Excel
Imports ELSANOR.BCCAS_900_Data

Partial Public Class FrmOplataD
    Inherits Form

#Region "Const, ..."

  ''' <summary>
  ''' Runs one warning check selected by TypeMsg and reports through REC whether saving may go on.
  ''' Mode is used only by the sum checks (CHECK_SUMK_PS and CHECK_SUM_LIMIT). Most branches follow
  ''' the same pattern: set REC from a check or a test, and if it is False, ask the user. OK sets
  ''' REC to True and Cancel leaves it False.
  ''' </summary>
  Private Sub ControlMsgForDifrMode(ByVal Mode As String, ByVal TypeMsg As String, ByRef REC As Boolean)
    '--------------------------------------------------------------------------------------------------------
    ' Функция только предупреждает - сам она не выполняет проверку, а только дает результат REC из - вне
    '--------------------------------------------------------------------------------------------------------
    Dim iRow As Integer
    ' The contract sum and the sums of earlier incoming and outgoing payments, used to build the
    ' CHECK_SUMK_PS prompts. They stay empty unless that check fills them.
    Dim L_Str_Sum As String = ""
    Dim L_Str_Sum_PS As String = ""
    Dim L_Str_Sum_Minus As String = ""
    ' A date string that the date checks report back. A prompt is shown only when it is non-empty,
    ' and it is parsed with CDate for display.
    Dim L_Str_BackDat As String = ""
    ' The text for the CHECK_SUMK_PS prompt in the non-contract path. If it is left empty there,
    ' the check passes without asking.
    Dim L_Str_Error As String = ""

    ' Both sides are upper-cased, so the match ignores case. A TypeMsg that matches no Case leaves
    ' REC as the caller passed it.
    Select Case TypeMsg.ToUpper

      ' Only informs the user and never changes REC.
      Case "EDIT_PS".ToUpper
        ' Treats the combo's selected index as a row index into DS_PS.Tables(0). This relies on
        ' the combo items being listed in the same order as the table rows.
        iRow = cmbPS.SelectedIndex
        ' A selection counts only when the trimmed text is exactly 22 characters long. Otherwise
        ' the user is told about a change only if a partner was previously saved, i.e.
        ' savePARTNER_ID is not 0.
        If iRow >= 0 And cmbPS.Text.Trim.Length = 22 Then
          If DS_PS.Tables(0).Rows(iRow)("PARTNER_ID") <> savePARTNER_ID Then
            Call MsgBox("Номер УК был изменен." + Chr(13) +
                        Chr(10) + "Cкорректируйте информацию по разделу 2. Сведения о получателе" + Chr(13) +
                        Chr(10) + "платежа (при списании) или сведения о плательщике (при зачислении).",
                        MsgBoxStyle.Information, Me.Text)
          End If
        ElseIf savePARTNER_ID <> 0 Then
          ' Reached when there is no valid 22-character selection but savePARTNER_ID is non-zero.
          ' The earlier partner is treated as removed, so the same notice is shown.
          Call MsgBox("Номер УК был изменен." + Chr(13) +
                      Chr(10) + "Cкорректируйте информацию по разделу 2. Сведения о получателе" + Chr(13) +
                      Chr(10) + "платежа (при списании) или сведения о плательщике (при зачислении).",
                      MsgBoxStyle.Information, Me.Text)
        End If

      ' Any one of the four fields left empty, or a number that IsNumberPSKontract accepts, passes
      ' at once. The date check runs only for the remaining numbers.
      Case "CHECK_F2_R62_G3_DATE_PS".ToUpper
        If cmbPS.Text.Trim.Length = 0 Or
           tbD_REFER.Text.Trim.Length = 0 Or
           cmbDIRECTION.Text.Trim.Length = 0 Or
           cmbKODOP.Text.Trim.Length = 0 Then
          ' Passes without checking when any of the four fields is empty. This also guarantees
          ' that cmbDIRECTION has at least one character for the Substring calls below.
          REC = True
        ElseIf IsNumberPSKontract(cmbPS.Text.Trim) Then
          REC = True
        Else
          ' Replaces an empty type with a single space, so L_Str_Tmp.Substring(0, 1) below can
          ' never fail on an empty string.
          Dim L_Str_Tmp As String = IIf(cmbTYPE_99010.Text.Trim.Length = 0, " ", cmbTYPE_99010.Text.Trim)
          ' VB gives And higher precedence than Or, so each line is one whole alternative. The
          ' Length >= 20 test, joined by AndAlso, protects every Substring(19, 1). For example,
          ' KODOP "41010" with direction "1…" and character 20 of the number equal to "6" matches
          ' the second line. Both outcomes call the same check; only the wording of the prompt
          ' differs.
          If cmbPS.Text.Trim.Length >= 20 AndAlso ((cmbKODOP.Text.Trim = "40010" Or cmbKODOP.Text.Trim = "40020") And cmbDIRECTION.Text.Trim.Substring(0, 1) = "2" And cmbPS.Text.Trim.Substring(19, 1) = "5" Or
             (cmbKODOP.Text.Trim = "41010" Or cmbKODOP.Text.Trim = "41020") And cmbDIRECTION.Text.Trim.Substring(0, 1) = "1" And cmbPS.Text.Trim.Substring(19, 1) = "6" Or
             cmbKODOP.Text.Trim = "99010" And cmbDIRECTION.Text.Trim.Substring(0, 1) = "2" And L_Str_Tmp.Substring(0, 1) = "1" And cmbPS.Text.Trim.Substring(19, 1) = "5" Or
             cmbKODOP.Text.Trim = "99010" And cmbDIRECTION.Text.Trim.Substring(0, 1) = "1" And L_Str_Tmp.Substring(0, 1) = "1" And cmbPS.Text.Trim.Substring(19, 1) = "6" Or
             (cmbKODOP.Text.Trim = "43010" Or cmbKODOP.Text.Trim = "43020") And cmbDIRECTION.Text.Trim.Substring(0, 1) = "1" And cmbPS.Text.Trim.Substring(19, 1) = "5" Or
             (cmbKODOP.Text.Trim = "42010" Or cmbKODOP.Text.Trim = "42020") And cmbDIRECTION.Text.Trim.Substring(0, 1) = "2" And cmbPS.Text.Trim.Substring(19, 1) = "6" Or
             cmbKODOP.Text.Trim = "99010" And cmbDIRECTION.Text.Trim.Substring(0, 1) = "1" And L_Str_Tmp.Substring(0, 1) = "1" And cmbPS.Text.Trim.Substring(19, 1) = "5" Or
             cmbKODOP.Text.Trim = "99010" And cmbDIRECTION.Text.Trim.Substring(0, 1) = "2" And L_Str_Tmp.Substring(0, 1) = "1" And cmbPS.Text.Trim.Substring(19, 1) = "6") Then
            ' If the check returns False with an empty date, no prompt is shown and REC stays
            ' False.
            REC = CHECK_F2_R62_G3_DATE_PS(L_Str_BackDat)
            If Not REC And L_Str_BackDat.Trim.Length > 0 Then
              If MsgBox("Дата операции: " + tbD_REFER.Text + Chr(13) + Chr(10) +
                        "меньше даты, по состоянию на которую указана " + Chr(13) + Chr(10) +
                        "задолженность в учтенном кредитном договоре: " + Format(CDate(L_Str_BackDat.Trim), "dd.MM.yyyy") + "." + Chr(13) + Chr(10) +
                        "Данный платёж не будет участвовать в расчёте задолженности." + Chr(13) + Chr(10) +
                        Chr(13) + Chr(10) +
                        "Продолжить выполнение операции?" + Chr(13) + Chr(10),
                         MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                REC = True
              End If
            End If
          Else
            ' Same check as above, but the prompt gives the other consequence of continuing.
            REC = CHECK_F2_R62_G3_DATE_PS(L_Str_BackDat)
            If Not REC And L_Str_BackDat.Trim.Length > 0 Then
              If MsgBox("Дата операции: " + tbD_REFER.Text + Chr(13) + Chr(10) +
                        "меньше даты, по состоянию на которую указана " + Chr(13) + Chr(10) +
                        "задолженность в учтенном кредитном договоре: " + Format(CDate(L_Str_BackDat.Trim), "dd.MM.yyyy") + "." + Chr(13) + Chr(10) +
                        "Данный платёж не будет отражен в ведомости банковского контроля." + Chr(13) + Chr(10) +
                        Chr(13) + Chr(10) +
                        "Продолжить выполнение операции?" + Chr(13) + Chr(10),
                         MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                REC = True
              End If
            End If
          End If
        End If

      ' And binds tighter than Or, so this runs when a number is entered, or when both _dog_id and
      ' _dog_npp are positive, even with an empty number.
      Case "CHECK_D_END_PS".ToUpper
        If cmbPS.Text.Trim.Length > 0 Or
           _dog_id > 0 And _dog_npp > 0 Then
          ' A prompt follows only when the check fails and also returns a date. A failure with no
          ' date stays False without asking.
          REC = CHECK_D_END_PS(L_Str_BackDat)
          If Not REC And L_Str_BackDat.Trim.Length > 0 Then
            If MsgBox("Дата операции: " + tbD_REFER.Text + Chr(13) + Chr(10) +
                      "превышает дату завершения исполнения обязательств" + Chr(13) + Chr(10) +
                      "по контракту (кредитному договору): " + Format(CDate(L_Str_BackDat.Trim), "dd.MM.yyyy") + "." + Chr(13) + Chr(10) +
                      Chr(13) + Chr(10) +
                      "Продолжить выполнение операции?" + Chr(13) + Chr(10),
                       MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
              REC = True
            End If
          End If
        End If

      ' Runs only when a number is entered. As with the other date checks, a failure that returns
      ' no date leaves REC False without asking.
      Case "CHECK_D_CLOSE_PS".ToUpper
        If cmbPS.Text.Trim.Length > 0 Then
          REC = CHECK_D_CLOSE_PS(L_Str_BackDat)
          If Not REC And L_Str_BackDat.Trim.Length > 0 Then
            If MsgBox("Дата операции: " + tbD_REFER.Text + Chr(13) + Chr(10) +
                      "превышает дату снятия с учета контракта (договора): " + Format(CDate(L_Str_BackDat.Trim), "dd.MM.yyyy") + "." + Chr(13) + Chr(10) +
                      Chr(13) + Chr(10) +
                      "Продолжить выполнение операции?" + Chr(13) + Chr(10),
                       MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
              REC = True
            End If
          End If
        End If

      ' All five fields must be filled, otherwise REC is left as passed in. The path then splits
      ' on IsNumberPSKontract.
      Case "CHECK_SUMK_PS".ToUpper
        If cmbPS.Text.Trim.Length > 0 And cmbVALK.Text.Trim.Length > 0 And tbSUMK.Text.Trim.Length > 0 And
           cmbDIRECTION.Text.Trim.Length > 0 And cmbKODOP.Text.Trim.Length > 0 Then
          ' Held in a variable because the 99010 branch below may add a direction suffix to it.
          Dim L_Str_kodop As String = cmbKODOP.Text.Trim
          ' Contract-number path. Codes are compared as strings, which gives numeric order for
          ' five-digit codes: "10035" fails both 10010–10030 and 10040–10090, so no sum check runs
          ' for it. The first list applies when PRIZ_138 index is 0, the explicit list when it is
          ' above 0. With no selection (index -1), no check runs and REC is unchanged.
          If IsNumberPSKontract(cmbPS.Text.Trim) Then
            If (cmbPRIZ_138.SelectedIndex = 0 And (L_Str_kodop >= "10010" And
                                                  L_Str_kodop <= "10030" Or
                                                  L_Str_kodop >= "10040" And
                                                  L_Str_kodop <= "10090" Or
                                                  L_Str_kodop = "35010" Or
                                                  L_Str_kodop = "35020" Or
                                                  L_Str_kodop >= "11030" And
                                                  L_Str_kodop <= "11060" Or
                                                  L_Str_kodop >= "11010" And
                                                  L_Str_kodop <= "11020" Or
                                                  L_Str_kodop >= "20010" And
                                                  L_Str_kodop <= "20020" Or
                                                  L_Str_kodop >= "20030" And
                                                  L_Str_kodop <= "20070" Or
                                                  L_Str_kodop >= "21020" And
                                                  L_Str_kodop <= "21030" Or
                                                  L_Str_kodop = "21010" Or
                                                  L_Str_kodop = "21040")) Or
               (cmbPRIZ_138.SelectedIndex > 0 And (L_Str_kodop = "10800" Or
                                                  L_Str_kodop = "11100" Or
                                                  L_Str_kodop = "11200" Or
                                                  L_Str_kodop = "20500" Or
                                                  L_Str_kodop = "20800" Or
                                                  L_Str_kodop = "21100" Or
                                                  L_Str_kodop = "21200" Or
                                                  L_Str_kodop = "22800" Or
                                                  L_Str_kodop = "23100" Or
                                                  L_Str_kodop = "23110" Or
                                                  L_Str_kodop = "23200" Or
                                                  L_Str_kodop = "23210" Or
                                                  L_Str_kodop = "23300" Or
                                                  L_Str_kodop = "10100" Or
                                                  L_Str_kodop = "10200" Or
                                                  L_Str_kodop = "11900" Or
                                                  L_Str_kodop = "20100" Or
                                                  L_Str_kodop = "20200" Or
                                                  L_Str_kodop = "21500" Or
                                                  L_Str_kodop = "21900" Or
                                                  L_Str_kodop = "22100" Or
                                                  L_Str_kodop = "22110" Or
                                                  L_Str_kodop = "22200" Or
                                                  L_Str_kodop = "22210" Or
                                                  L_Str_kodop = "22300" Or
                                                  L_Str_kodop = "23900" Or
                                                  L_Str_kodop = "99010" Or
                                                  L_Str_kodop = "20300" Or
                                                  L_Str_kodop = "20400" Or
                                                  L_Str_kodop = "58015" Or
                                                  L_Str_kodop = "58020" Or
                                                  L_Str_kodop = "58900" Or
                                                  L_Str_kodop = "21300" Or
                                                  L_Str_kodop = "21400" Or
                                                  L_Str_kodop = "58010" Or
                                                  L_Str_kodop = "58025" Or
                                                  L_Str_kodop = "58800")) Then
              ' The three sum strings filled by this call appear in the prompt only when the check
              ' fails.
              REC = CHECK_SUMK_PS(Mode, L_Str_Sum, L_Str_Sum_PS, L_Str_Sum_Minus)
              If Not REC Then
                If MsgBox("Общая сумма платежей с учетом данного платежа " + Chr(13) + Chr(10) +
                          "превышает сумму учтенного контракта." + Chr(13) + Chr(10) +
                          "Cумма контракта: " + L_Str_Sum + Chr(13) + Chr(10) +
                          "Общая сумма предыдущих зачисленных платежей             : " + L_Str_Sum_PS + Chr(13) + Chr(10) +
                          "Общая сумма предыдущих списанных платежей               : " + L_Str_Sum_Minus + Chr(13) + Chr(10) +
                          Chr(13) + Chr(10) +
                          "Продолжить выполнение операции?" + Chr(13) + Chr(10),
                           MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                  ' OK overrides the failed sum check.
                  REC = True
                End If
              End If
            End If
          Else
            ' True only when the 99010 type field starts with "1". In the code list below, And
            ' binds tighter than Or, so this flag narrows only the 99010 entry.
            Dim flgPrizPlat As Boolean = False
            If cmbTYPE_99010.Text.Trim.Length > 0 Then
              If cmbTYPE_99010.Text.Trim.Substring(0, 1) = "1" Then
                flgPrizPlat = True
              Else
                flgPrizPlat = False
              End If
            Else
              flgPrizPlat = False
            End If
            If cmbKODOP.Text.Trim = "40010" Or
               cmbKODOP.Text.Trim = "40020" Or
               cmbKODOP.Text.Trim = "41010" Or
               cmbKODOP.Text.Trim = "41020" Or
               cmbKODOP.Text.Trim = "42010" Or
               cmbKODOP.Text.Trim = "42020" Or
               cmbKODOP.Text.Trim = "43010" Or
               cmbKODOP.Text.Trim = "43020" Or
               cmbKODOP.Text.Trim = "99010" And flgPrizPlat Or
               cmbKODOP.Text.Trim = "40030" Or
               cmbKODOP.Text.Trim = "40900" Or
               cmbKODOP.Text.Trim = "41030" Or
               cmbKODOP.Text.Trim = "41800" Or
               cmbKODOP.Text.Trim = "43015" Or
               cmbKODOP.Text.Trim = "43800" Or
               cmbKODOP.Text.Trim = "42015" Or
               cmbKODOP.Text.Trim = "42900" Or
               cmbKODOP.Text.Trim = "32010" Or
               cmbKODOP.Text.Trim = "32025" Then
              ' Runs the same sum check as the contract path. Only the way the prompt is chosen
              ' differs.
              REC = CHECK_SUMK_PS(Mode, L_Str_Sum, L_Str_Sum_PS, L_Str_Sum_Minus)

              If Not REC Then
                'контроль предоставления резидентами нерезидентам кредитов и займов:
                ' сумма предыдущих платежей списаний
                '========
                'контроль возврата нерезидентами резидентам кредитов и займов 
                'сумма предыдущих платежей зачислений

                L_Str_Error = ""
                ' Adds the first character of the direction to 99010, e.g. direction "2…" gives
                ' "99010_2". This lets the Select Case blocks below tell the two directions apart.
                If cmbKODOP.Text.Trim = "99010" Then 'код ВО 99010
                  L_Str_kodop = L_Str_kodop + "_" + cmbDIRECTION.Text.Trim.Substring(0, 1)
                End If


                ' Character 20 of the number picks the message group. It cannot be both "5" and
                ' "6", so at most one of the two Select blocks sets L_Str_Error. For example, code
                ' "41010" with "5" falls to Case Else.
                If cmbPS.Text.Trim.Length >= 20 AndAlso cmbPS.Text.Trim.Substring(19, 1) = "5" Then 'п.п. плательщика 5Х;
                  ' The prompt text differs by case: some quote L_Str_Sum_Minus and others
                  ' L_Str_Sum_PS as the earlier-payments figure.
                  Select Case L_Str_kodop
                    'кодов вида операции 40010, 40020
                    'кодов вида операции 99010 при значении поля 58 9 11= «1»;
                    'коды валютных операций 40030, 40900
                    'коды валютных операций 32010
                    'коды валютных операций 43015, 43800
                    'коды валютных операций 42015, 42900

                    Case "40010", "40020", "40030", "40900", "99010_1", "99010_8"
                      'контроль предоставления резидентами нерезидентам кредитов и займов:
                      'Общая сумма расчётов и переводов резидента в пользу нерезидента по предоставлению кредитов и займов с учётом данного платежа 
                      'превышает сумму учтенного договора.
                      L_Str_Error = "Контроль предоставления резидентами нерезидентам кредитов и займов:" + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                                    "Общая сумма расчётов и переводов резидента в пользу нерезидента" + Chr(13) + Chr(10) +
                                    "по предоставлению кредитов и займов с учётом данного платежа" + Chr(13) + Chr(10) +
                                    "превышает сумму учтенного договора." + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                                    "Cумма договора: " + L_Str_Sum + Chr(13) + Chr(10) +
                                    "Cумма предыдущих расчётов и переводов резидента в пользу нерезидента: " + L_Str_Sum_Minus + Chr(13) + Chr(10) +
                                    "Продолжить выполнение операции?" + Chr(13) + Chr(10)
                    Case "43010", "43020", "43015", "43800", "99010_2", "99010_9", "32010"
                      'контроль возврата нерезидентами резидентам кредитов и займов 
                      'Общая сумма расчётов и переводов нерезидента в пользу резидента, 
                      'связанная с исполнением нерезидентами обязательств по привлечённым 
                      'займам, с учетом данного платежа превышает сумму учтенного договора.
                      L_Str_Error = "Контроль возврата нерезидентами резидентам кредитов и займов:" + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                                    "Общая сумма расчётов и переводов нерезидента в пользу резидента," + Chr(13) + Chr(10) +
                                    "связанная с исполнением нерезидентами обязательств по привлечённым" + Chr(13) + Chr(10) +
                                    "займам, с учетом данного платежа превышает сумму учтенного договора." + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                                    "Cумма договора: " + L_Str_Sum + Chr(13) + Chr(10) +
                                    "Cумма предыдущих расчётов и переводов нерезидента в пользу резидента: " + L_Str_Sum_PS + Chr(13) + Chr(10) +
                                    "Продолжить выполнение операции?" + Chr(13) + Chr(10)
                    ' An unlisted code still gets a prompt, naming the code, so the failed check
                    ' is not silently passed.
                    Case Else
                      L_Str_Error = "Нет подготовленного сообщения для кода вида ВО: " + L_Str_kodop + Chr(13) + Chr(10)
                  End Select

                End If

                ' Same selection as above, for numbers whose character 20 is "6". Here the mapping
                ' of 99010 suffixes is the reverse of the "5" block.
                If cmbPS.Text.Trim.Length >= 20 AndAlso cmbPS.Text.Trim.Substring(19, 1) = "6" Then 'п.п. получателя 6Х:
                  Select Case L_Str_kodop
                    'кодов вида операции 41010, 41020
                    'кодов вида операции 99010 при значении поля 58 9 11= «2»;
                    'коды валютных операций 41030, 41800
                    'коды валютных операций 42010
                    'коды валютных операций 42015, 42900
                    'коды валютных операций 32025

                    Case "41010", "41020", "41030", "41800", "99010_2", "99010_9"
                      'контроль предоставления нерезидентами резидентам кредитов и займов:
                      'Общая сумма расчётов и переводов нерезидента в пользу резидента по предоставлению кредитов и займов с учётом данного платежа 
                      'превышает сумму учтенного договора.    
                      L_Str_Error = "Контроль предоставления нерезидентами резидентам кредитов и займов:" + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                                    "Общая сумма расчётов и переводов нерезидента в пользу резидента" + Chr(13) + Chr(10) +
                                    "по предоставлению кредитов и займов с учётом данного платежа" + Chr(13) + Chr(10) +
                                    "превышает сумму учтенного договора." + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                                    "Cумма договора: " + L_Str_Sum + Chr(13) + Chr(10) +
                                    "Cумма предыдущих расчётов и переводов нерезидента в пользу резидента: " + L_Str_Sum_PS + Chr(13) + Chr(10) +
                                    "Продолжить выполнение операции?" + Chr(13) + Chr(10)

                    Case "42010", "42020", "42015", "42900", "99010_1", "99010_8", "32025"
                      'контроль возврата резидентами нерезидентам кредитов и займов:
                      'Общая сумма расчётов и переводов резидента в пользу нерезидента по погашению кредитов и займов с учётом данного платежа 
                      'превышает сумму учтенного договора.   
                      L_Str_Error = "Контроль возврата резидентами нерезидентам кредитов и займов:" + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                                    "Общая сумма расчётов и переводов резидента в пользу нерезидента" + Chr(13) + Chr(10) +
                                    "по погашению кредитов и займов с учётом данного платежа" + Chr(13) + Chr(10) +
                                    "превышает сумму учтенного договора." + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                                    "Cумма договора: " + L_Str_Sum + Chr(13) + Chr(10) +
                                    "Cумма предыдущих расчётов и переводов резидента в пользу нерезидента: " + L_Str_Sum_Minus + Chr(13) + Chr(10) +
                                    "Продолжить выполнение операции?" + Chr(13) + Chr(10)
                    ' Same fallback prompt as in the "5" block.
                    Case Else
                      L_Str_Error = "Нет подготовленного сообщения для кода вида ВО: " + L_Str_kodop + Chr(13) + Chr(10)

                  End Select

                End If

                ' A number shorter than 20 characters, or with a character 20 other than "5" or
                ' "6", leaves L_Str_Error empty. The failed sum check then passes without a
                ' prompt.
                If L_Str_Error.Trim.Length = 0 Then
                  REC = True
                ElseIf MsgBox(L_Str_Error,
                               MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                  REC = True
                End If
              End If
            End If
          End If
        End If

      ' Runs only when an account number is entered. REC then takes the result of
      ' CHECK_TYPE_SCHET, which reads no arguments here.
      Case "CHECK_TYPE_SCHET".ToUpper
        If cmbNumSchet.Text.Trim.Length > 0 Then
          REC = CHECK_TYPE_SCHET()
          If Not REC Then
            If MsgBox("Отсутствует вид счёта." + Chr(13) + Chr(10) +
                      Chr(13) + Chr(10) +
                      "Продолжить выполнение операции?" + Chr(13) + Chr(10),
                       MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
              REC = True
            End If
          End If
        End If

      Case "CHECK_DIR_and_KODOP".ToUpper 'проверка сочетания направления и кода вида операции
        ' AndAlso keeps the direction test from running when the resident attribute is not "R".
        ' The first character of the direction and the whole code go to CheckDIR_AND_KODOP.
        If (Read_RESIDENTS_REKV_by_ID(_resident_id, "PR_REZ").ToString = "R" AndAlso cmbDIRECTION.Text.Trim.Length > 0) And
           (cmbKODOP.Text.Trim.Length > 0) Then
          Dim L_str_Dir As String = cmbDIRECTION.Text.Trim.Substring(0, 1)
          Dim L_str_KodOp As String = cmbKODOP.Text.Trim
          ' The third argument is True exactly when a PRIZ_138 item above index 0 is selected.
          REC = CheckDIR_AND_KODOP(L_str_Dir, L_str_KodOp, If(cmbPRIZ_138.SelectedIndex > 0, True, False))
          If Not REC Then
            If MsgBox("Недопустимое сочетание признака (направления) платежа и кода вида валютной операции." + Chr(13) + Chr(10) +
                      Chr(13) + Chr(10) +
                      "Продолжить выполнение операции?" + Chr(13) + Chr(10),
                       MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
              REC = True
            End If
          End If
        End If

      ' Prompts only when the check fails and also returns a date. The date is shown after CDate
      ' and Format.
      Case "CHECK_D_PS".ToUpper
        If cmbPS.Text.Trim.Length > 0 Then
          REC = CHECK_D_PS(L_Str_BackDat)
          If Not REC And L_Str_BackDat.Trim.Length > 0 Then
            If MsgBox("Дата операции: " + tbD_REFER.Text + Chr(13) + Chr(10) +
                      "меньше даты принятия на учет контракта (кредитного договора): " + Format(CDate(L_Str_BackDat.Trim), "dd.MM.yyyy") + "." + Chr(13) + Chr(10) +
                      Chr(13) + Chr(10) +
                      "Продолжить выполнение операции?" + Chr(13) + Chr(10),
                       MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
              REC = True
            End If
          End If
        End If

      ' Month and year must both match gBaseDate, so the same month in another year still warns.
      Case "CHECK_CUR_MONTH".ToUpper
        If tbD_REFER.Text.Trim.Length > 0 Then
          If Month(Convert_DDdotMMdotYYYY_To_Date(tbD_REFER.Text.Trim)) <> Month(gBaseDate) Or
             Year(Convert_DDdotMMdotYYYY_To_Date(tbD_REFER.Text.Trim)) <> Year(gBaseDate) Then
            ' REC is set False here before asking, so Cancel reports a failure even if the caller
            ' passed True.
            REC = False
            If MsgBox("Дата операции: " + tbD_REFER.Text + Chr(13) + Chr(10) +
                      "не соответствует текущему месяцу / году." + Chr(13) + Chr(10) +
                      Chr(13) + Chr(10) +
                      "Продолжить выполнение операции?" + Chr(13) + Chr(10),
                       MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
              REC = True
            End If
          End If
        End If

      ' IsOplataAdvance gets one of two literal cutoff dates, picked by whether PRIZ_138 index is
      ' above 0. The warning appears only for advance payments with no contract term entered.
      Case "KONTR_SROK".ToUpper
        If IsOplataAdvance(cmbKODOP.Text.Trim, IIf(cmbPRIZ_138.SelectedIndex > 0, "01.10.2012", "28.10.2008")) And
           cmbKONTR_SROK.Text.Trim.Length = 0 Then
          REC = False
          If MsgBox("Отсутствует Контрактный срок по авансовому платежу." + Chr(13) + Chr(10) +
                    Chr(13) + Chr(10) +
                    "Продолжить выполнение операции?" + Chr(13) + Chr(10),
                     MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
            REC = True
          End If
        End If

      Case "IN_PART_BANK"
        ' Uses the first reference date if it is filled, otherwise tbD_VAL.
        Dim L_Str_D_REFER_FIRST As String = ""
        If Me.tbD_REFER_FIRST.Text.Trim.Length > 0 Then
          L_Str_D_REFER_FIRST = tbD_REFER_FIRST.Text.Trim
        Else
          L_Str_D_REFER_FIRST = tbD_VAL.Text.Trim
        End If
        ' Warns only when a service type is set, the currency code is "643", the direction type is
        ' "1" or "2", the foreign bank is empty and a reference date exists. All five must hold.
        If cmbVID_USLUG.Text.Trim.Length > 0 And
         cmbKOD_VAL.Text.Trim = "643" And
         (cmbVID_DIRECTION.Text.Trim = "1" Or cmbVID_DIRECTION.Text.Trim = "2") And
         cmbIN_PART_BANK.Text.Trim.Length = 0 And
         L_Str_D_REFER_FIRST.Trim.Length > 0 Then
          ' Both dates go through FormatDateForEqual before the less-than test. Only dates before
          ' the literal cutoff trigger the warning.
          If FormatDateForEqual(L_Str_D_REFER_FIRST) < FormatDateForEqual("01.01.2015") Then
            REC = False
            If MsgBox("Не указан банк Иностранного Контрагента." + Chr(13) + Chr(10) +
                      Chr(13) + Chr(10) +
                      "Продолжить выполнение операции?" + Chr(13) + Chr(10),
                      MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
              REC = True
            End If
          End If

        End If

      ' Checks only contracts that have a contract number and type but no registration number.
      ' Types starting with "5" or "6" are left out.
      Case "CHECK_SUM_LIMIT".ToUpper
        ' And binds tighter than AndAlso, so the Substring(0, 1) calls run only after both
        ' contract fields have been found non-empty.
        If tbN_KONTR.Text.Trim.Length > 0 And tbVID_KONTR.Text.Trim.Length > 0 AndAlso
           (tbN_PS.Text.Trim.Length = 0 And
           tbVID_KONTR.Text.Trim.Substring(0, 1) <> "5" And tbVID_KONTR.Text.Trim.Substring(0, 1) <> "6" And
           cmbVALK.Text.Trim.Length > 0 And tbSUMK.Text.Trim.Length > 0 And
           cmbVALP.Text.Trim.Length > 0 And tbSUMP.Text.Trim.Length > 0 And
           tbD_REFER.Text.Trim.Length > 0 And
           cmbDIRECTION.Text.Trim.Length > 0) Then
          REC = CHECK_SUM_LIMIT(Mode)
          If Not REC Then
            ' Unlike the other branches, this one asks through Message.Question, and Yes is the
            ' answer that overrides the failed limit check.
            If Message.Question("Общая сумма платежей по контракту в рублевом эквиваленте превышает лимит:" + Chr(13) + Chr(10) +
                                "10 000 000 рублей для контрактов с кодом вида 1, 3 ;" + Chr(13) + Chr(10) +
                                "3 000 000 рублей для контрактов с кодом вида 2, 4, 9 ;",
                                "Продолжить выполнение операции?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
              REC = True
            End If
          End If
        End If

      ' Warns when a number is entered together with operation code "00000". REC is set False
      ' before the prompt, so Cancel blocks saving.
      Case "CHECK_00000".ToUpper
        If cmbPS.Text.Trim.Length > 0 And
           cmbKODOP.Text.Trim = "00000" Then
          REC = False
          If MsgBox("Указан кода вида операции ""00000"" при указанном номере УК." + Chr(13) + Chr(10) +
                    Chr(13) + Chr(10) +
                    "Продолжить выполнение операции?" + Chr(13) + Chr(10),
                     MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
            REC = True
          End If
        End If

      ' An empty documents date is enough to warn. No other field is looked at here.
      Case "CHECK_D_SPR_PRED".ToUpper
        If tbD_SPR_PRED.Text.Trim.Length = 0 Then
          REC = False
          If MsgBox("Отсутствует дата представления документов, связанных с проведением операции (для автоматического выявления нарушений)." + Chr(13) + Chr(10) +
                    Chr(13) + Chr(10) +
                    "Продолжить выполнение операции?" + Chr(13) + Chr(10),
                     MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
            REC = True
          End If
        End If

      ' Same pattern as the previous branch, for the bank acceptance date.
      Case "CHECK_D_ACCEPT".ToUpper
        If tbD_ACCEPT.Text.Trim.Length = 0 Then
          REC = False
          If MsgBox("Отсутствует дата принятия справки о валютных операциях Банком." + Chr(13) + Chr(10) +
                    Chr(13) + Chr(10) +
                    "Продолжить выполнение операции?" + Chr(13) + Chr(10),
                     MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
            REC = True
          End If
        End If

      ' No prompt here: REC takes CheckFill402's result directly and replaces whatever the caller
      ' passed in.
      Case "CHECK_402".ToUpper

        REC = CheckFill402()

    End Select

  End Sub

#End Region

End Class

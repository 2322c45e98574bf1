' Validates an operation on the form before it is added or edited, and keeps the cash-settlement,
' note and foreign-account fields consistent. ControlMsgForDifrMode picks a check by TypeMsg. The
' sum check calls CHECK_SUMK_PS, which runs the OPLATA_CHECK_SUMK stored procedure and returns the
' contract sum and the prior credited and debited totals through ByRef strings; the direction
' check calls VK.CheckDIR_AND_KODOP. When a check fails, the user sees a warning and choosing OK
' sets the ByRef REC flag back to True. Tuner_CASH and tbPRIM_TextChanged rebuild the full note,
' and FillZarubezhSchet binds the account list whose selection fills or unlocks the bank and
' country fields.
Partial Public Class FrmOplata_VBKD
  Inherits System.Windows.Forms.Form


  ''' <summary>
  ''' Формирование стутусных сообщений при добавлении или изменении операции в ВБКД
  ''' </summary>
  ''' <param name="Mode">Режим: CHECK (проверка) Add, Edit</param>
  ''' <param name="TypeMsg">Тип проверяемого сообщения КОНТРОЛЬ ПОДКОНТРОЛЬНЫХ СУММ</param>
  Private Sub ControlMsgForDifrMode(ByVal Mode As String, ByVal TypeMsg As String, ByRef REC As Boolean)
    ' These four strings are filled by CHECK_SUMK_PS through ByRef and only feed the warning
    ' texts; an empty value means the procedure returned NULL for that total.
    Dim SummaKontract As String = ""
    Dim AllSummaZach As String = ""
    Dim AllSummaSpis As String = ""
    Dim msgPodkontrAll As String = ""

    ' Both sides are upper-cased, so TypeMsg matches regardless of case. REC is assigned only
    ' inside a branch that actually runs a check, so if no case or condition matches, the caller's
    ' value passes through unchanged.
    Select Case TypeMsg.ToUpper
      Case "CHECK_SUMK_PS".ToUpper
        ' КОНТРОЛЬ ПОДКОНТРОЛЬНЫХ СУММ
        If (tbN_PS.Text.Trim.Length > 0 And cmbVALK.Text.Trim.Length > 0 And tbSUMK.Text.Trim.Length > 0 And cmbDIRECTION.Text.Trim.Length > 0 And cmbKODOP.Text.Trim.Length > 0) Then
          ' Codes are compared as strings, so a range test is lexicographic; for five-digit codes
          ' this equals numeric order, e.g. "10025" falls inside "10010".."10030".
          Dim KODOP As String = cmbKODOP.Text.Trim

          ' The contract branch applies when VK.IsNumberPSKontract returns True for the entered
          ' number; otherwise the non-contract code list below is used.
          If VK.IsNumberPSKontract(tbN_PS.Text.Trim) Then
            ' по операциям по контракту
            If ((cmbPRIZ_138.SelectedIndex = 0) And ((KODOP >= "10010" And KODOP <= "10030") Or (KODOP >= "10040" And KODOP <= "10090") Or KODOP = "35010" Or KODOP = "35020" Or (KODOP >= "11030" And KODOP <= "11060") Or (KODOP >= "11010" And KODOP <= "11020") Or (KODOP >= "20010" And KODOP <= "20020") Or (KODOP >= "20030" And KODOP <= "20070") Or (KODOP >= "21020" And KODOP <= "21030") Or KODOP = "21010" Or KODOP = "21040")) _
                 Or (cmbPRIZ_138.SelectedIndex > 0 And (KODOP = "10800" Or KODOP = "11100" Or KODOP = "11200" Or KODOP = "20500" Or KODOP = "20800" Or KODOP = "21100" Or KODOP = "21200" Or KODOP = "22800" Or KODOP = "23100" Or KODOP = "23110" Or KODOP = "23200" Or KODOP = "23210" Or KODOP = "23300" Or KODOP = "10100" Or KODOP = "10200" Or KODOP = "11900" Or KODOP = "20100" Or KODOP = "20200" Or KODOP = "21500" Or KODOP = "21900" Or KODOP = "22100" Or KODOP = "22110" Or KODOP = "22200" Or KODOP = "22210" Or KODOP = "22300" Or KODOP = "23900" Or KODOP = "99010" Or KODOP = "20300" Or KODOP = "20400" Or KODOP = "58015" Or KODOP = "58020" Or KODOP = "58900" Or KODOP = "21300" Or KODOP = "21400" Or KODOP = "58010" Or KODOP = "58025" Or KODOP = "58800")) Then
              ' Only runs for the code lists above: the first list when cmbPRIZ_138 has its first
              ' item selected, the second list when a later item is selected.
              REC = CHECK_SUMK_PS(Mode, SummaKontract, AllSummaZach, AllSummaSpis)

              If Not REC Then
                ' OK overrides the failed check and lets the operation proceed; Cancel leaves REC
                ' False.
                If MsgBox("Общая сумма платежей с учетом данного платежа " & vbCrLf & "превышает сумму учтенного контракта." & vbCrLf & "Cумма контракта: " & SummaKontract & vbCrLf & "Общая сумма предыдущих зачисленных платежей: " & AllSummaZach & vbCrLf & "Общая сумма предыдущих списанных платежей: " & AllSummaSpis & vbCrLf & vbCrLf & "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                  REC = True
                End If
              End If
            End If
          Else
            ' по операциям не по контракту (без реквизита № контракта, контр-та)
            Dim isKPP As Boolean = False
            ' isKPP is True only when the first character of the cmbTYPE_99010 text is "1"; an
            ' empty box gives False.
            If cmbTYPE_99010.Text.Trim.Length > 0 Then
              ' является ли коммерческий (представляют возврат кредита в банковских счетах, открываемых уполномоченным банкам в иностранных компаниях)
              If cmbTYPE_99010.Text.Trim.Substring(0, 1) = "1" Then
                isKPP = True
              Else
                isKPP = False
              End If
            Else
              isKPP = False
            End If

            ' VB evaluates And before Or, so code 99010 qualifies only together with isKPP, while
            ' every other listed code qualifies on its own.
            If (KODOP = "40010" Or KODOP = "40020" Or KODOP = "41010" Or KODOP = "41020" Or KODOP = "42010" Or KODOP = "42020" Or KODOP = "43010" Or KODOP = "43020" Or (KODOP = "99010") And isKPP = True Or (KODOP = "40030") Or KODOP = "40900" _
              Or KODOP = "41030" Or KODOP = "41800" Or KODOP = "43015" Or KODOP = "43800" Or KODOP = "42015" Or KODOP = "42900" Or KODOP = "32010" Or KODOP = "32025") Then

              REC = CHECK_SUMK_PS(Mode, SummaKontract, AllSummaZach, AllSummaSpis)

              If Not REC Then

                msgPodkontrAll = ""

                ' ТОЛЬКО ДЛЯ ВО: 99010_1
                If KODOP = "99010" Then
                  ' The direction box is known to be non-empty from the guard above, so its first
                  ' character can be appended safely, e.g. code 99010 with direction "1 ..."
                  ' becomes "99010_1" to match the Case labels below.
                  KODOP = KODOP & "_" & cmbDIRECTION.Text.Trim.Substring(0, 1)
                End If

                ' AndAlso guarantees at least 20 characters before reading the character at index
                ' 19, the twentieth one; the "5" and "6" blocks select different message sets, and
                ' the same code (e.g. 99010_1) gets a different text in each.
                If tbN_PS.Text.Trim.Length >= 20 AndAlso tbN_PS.Text.Trim.Substring(19, 1) = "5" Then

                  Select Case KODOP
                    Case "40010", "40020", "40030", "40900", "99010_1", "99010_8"
                      msgPodkontrAll = "Контроль предоставления резидентами нерезидентам кредитов и займов:" & vbCrLf & vbCrLf & _
                                       "Общая сумма расчётов и переводов резидента в пользу нерезидента" & vbCrLf & _
                                       "по предоставлению кредитов и займов с учётом данного платежа" & vbCrLf & _
                                       "превышает сумму учтенного договора." & vbCrLf & vbCrLf & _
                                       "Cумма договора: " & SummaKontract & vbCrLf & _
                                       "Cумма предыдущих расчётов и переводов резидента в пользу нерезидента: " & AllSummaSpis & vbCrLf & _
                                       "Продолжить выполнение операции?" & vbCrLf

                    Case "43010", "43020", "43015", "43800", "99010_2", "99010_9", "32010"
                      msgPodkontrAll = "Контроль возврата нерезидентами резидентам кредитов и займов:" & vbCrLf & vbCrLf & _
                                       "Общая сумма расчётов и переводов нерезидента в пользу резидента," & vbCrLf & _
                                       "связанная с исполнением нерезидентами обязательств по привлечённым" & vbCrLf & _
                                       "займам, с учетом данного платежа превышает сумму учтенного договора." & vbCrLf & vbCrLf & _
                                       "Cумма договора: " & SummaKontract & vbCrLf & _
                                       "Cумма предыдущих расчётов и переводов нерезидента в пользу резидента: " & AllSummaZach & vbCrLf & _
                                       "Продолжить выполнение операции?" & vbCrLf

                    Case Else
                      ' A code without a prepared text still produces a non-empty message, so the
                      ' user is still asked whether to continue.
                      msgPodkontrAll = "Нет подготовленного сообщения для кода вида ВО: " & KODOP & vbCrLf

                  End Select

                End If


                If tbN_PS.Text.Trim.Length >= 20 AndAlso tbN_PS.Text.Trim.Substring(19, 1) = "6" Then
                  Select Case KODOP
                    Case "41010", "41020", "41030", "41800", "99010_2", "99010_9"

                      msgPodkontrAll = "Контроль предоставления нерезидентами резидентам кредитов и займов:" & vbCrLf & vbCrLf & _
                                       "Общая сумма расчётов и переводов нерезидента в пользу резидента" & vbCrLf & _
                                       "по предоставлению кредитов и займов с учётом данного платежа" & vbCrLf & _
                                       "превышает сумму учтенного договора." & vbCrLf & vbCrLf & _
                                       "Cумма договора: " & SummaKontract & vbCrLf & _
                                       "Cумма предыдущих расчётов и переводов нерезидента в пользу резидента: " & AllSummaZach & vbCrLf & _
                                       "Продолжить выполнение операции?" & vbCrLf

                    Case "42010", "42020", "42015", "42900", "99010_1", "99010_8", "32025"
                      msgPodkontrAll = "Контроль возврата резидентами нерезидентам кредитов и займов:" & vbCrLf & vbCrLf & _
                                       "Общая сумма расчётов и переводов резидента в пользу нерезидента" & vbCrLf & _
                                       "по погашению кредитов и займов с учётом данного платежа" & vbCrLf & _
                                       "превышает сумму учтенного договора." & vbCrLf & vbCrLf & _
                                       "Cумма договора: " & SummaKontract & vbCrLf & _
                                       "Cумма предыдущих расчётов и переводов резидента в пользу нерезидента: " & AllSummaSpis & vbCrLf & _
                                       "Продолжить выполнение операции?" & vbCrLf

                    Case Else
                      msgPodkontrAll = "Нет подготовленного сообщения для кода вида ВО: " & KODOP & vbCrLf

                  End Select

                End If

                ' When the twentieth character is neither "5" nor "6", or the number is shorter
                ' than 20 characters, no message is built and the failed sum check is accepted
                ' silently.
                If msgPodkontrAll.Trim.Length = 0 Then
                  REC = True
                Else
                  If MsgBox(msgPodkontrAll, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                    REC = True
                  End If
                End If

              End If
            End If
          End If
        End If

      Case "CHECK_DIR_and_KODOP".ToUpper
        ' КОНТРОЛЬНЫЕ СООБЩЕНИЯ ПО НАПРАВЛЕНИЮ и КОДУ ВО
        Dim TypeResident As String = VK.Read_RESIDENTS_REKV_by_ID(RESIDENT_ID, "PR_REZ").ToString

        If (TypeResident = "R" AndAlso cmbDIRECTION.Text.Trim.Length > 0) And cmbKODOP.Text.Trim.Length > 0 Then
          ' Only the first character of the direction item is sent, matching how CHECK_SUMK_PS
          ' extracts the direction.
          Dim DirectionValue As String = cmbDIRECTION.Text.Trim.Substring(0, 1)
          Dim KodOP_Value As String = cmbKODOP.Text.Trim
          ' True when any item after the first is selected in cmbPRIZ_138, the same split the sum
          ' check uses to choose its code list.
          Dim DOP_CONTROL As Boolean = If(cmbPRIZ_138.SelectedIndex > 0, 1, 0)

          REC = VK.CheckDIR_AND_KODOP(DirectionValue, KodOP_Value, DOP_CONTROL)

          If Not REC Then
            If MsgBox("Недопустимое сочетание признака (направления) платежа и кода вида валютной операции." & vbCrLf & vbCrLf & "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
              REC = True
            End If
          End If
        End If

    End Select

  End Sub

  ''' <summary>
  ''' КОНТРОЛЬ ПОДКОНТРОЛЬНЫХ СУММ
  ''' </summary>
  Private Function CHECK_SUMK_PS(ByVal Mode As String, ByRef SUMK_PS As String, ByRef SUMK_ZACH As String, ByRef SUMK_SPIS As String) As Boolean
    ' Starts True so that an RC value other than 10 or 100 counts as a pass.
    Dim ResValue As Boolean
    Dim ds As New DataSet
    Dim RC As Integer
    Dim OPL_VBK_ID As String
    Dim Direction As String = ""

    ResValue = True

    Try

      ' Mode must be exactly "ADD" (case-sensitive); in that case the literal NULL is placed in
      ' the SQL text, otherwise the current OPL_ID is sent so the procedure can tell the edited
      ' payment apart.
      If Mode = "ADD" Then
        OPL_VBK_ID = "NULL"
      Else
        OPL_VBK_ID = OPL_ID.ToString
      End If

      ' An empty direction box sends an empty string as @DIRECTION.
      If cmbDIRECTION.Text.Trim.Length > 0 Then
        Direction = cmbDIRECTION.Text.Trim.Substring(0, 1)
      End If

      ' The output-style arguments are passed as NULL or 0 literals; the results are read from the
      ' first row of the returned result set, not from output parameters.
      Dim da As New SqlClient.SqlDataAdapter("EXECUTE OPLATA_CHECK_SUMK " & _
                                             " @BANK_ID	      = " & BCCAS.Current.Bank.ID.ToString & _
                                             ",  @RESIDENT_ID     = " & RESIDENT_ID.ToString & _
                                             ",  @PS_ID           = " & CStr(PS_ID) & _
                                             ",  @VALK_OPLATA     = @VALK_OPLATA" & _
                                             ",  @SUMK_OPLATA     = " & Common.FormatSumForSQL(tbSUMK.Text.Trim) & _
                                             ", @DIRECTION       = @DIRECTION" & _
                                             ",  @OPL_ID          = NULL " & _
                                             ",  @OPL_VBK_ID      = " & OPL_VBK_ID & _
                                             ",  @KODOP           = @KODOP" & _
                                             ",  @SUMK_PS         = NULL " & _
                                             ",  @SUMK_SPIS       = NULL " & _
                                             ",  @SUMK_ZACH       = NULL " & _
                                             ",  @RC              = 0" _
                                             , Common.gConString)
      ' Currency, direction and operation code go through named parameters, so their text is not
      ' embedded in the SQL string; the sum is formatted by Common.FormatSumForSQL instead.
      da.SelectCommand.Parameters.AddWithValue("@VALK_OPLATA", cmbVALK.Text.Trim)
      da.SelectCommand.Parameters.AddWithValue("@DIRECTION", Direction)
      da.SelectCommand.Parameters.AddWithValue("@KODOP", cmbKODOP.Text.Trim)
      da.SelectCommand.CommandTimeout = gCommandTimeout
      da.Fill(ds)

      ' Each DBNull total becomes an empty string, so the caller's message shows a blank rather
      ' than failing.
      If IsDBNull(ds.Tables(0).Rows(0).Item("SUMK_PS")) Then
        SUMK_PS = ""
      Else
        SUMK_PS = ds.Tables(0).Rows(0).Item("SUMK_PS").ToString
      End If

      If IsDBNull(ds.Tables(0).Rows(0).Item("SUMK_SPIS")) Then
        SUMK_SPIS = ""
      Else
        SUMK_SPIS = ds.Tables(0).Rows(0).Item("SUMK_SPIS").ToString
      End If

      If IsDBNull(ds.Tables(0).Rows(0).Item("SUMK_ZACH")) Then
        SUMK_ZACH = ""
      Else
        SUMK_ZACH = ds.Tables(0).Rows(0).Item("SUMK_ZACH").ToString
      End If

      ' If the procedure returns no row, the Rows(0) access throws and the Catch below turns that
      ' into False with an error dialog.
      RC = ds.Tables(0).Rows(0).Item("RC")


      Select Case RC
        Case 0
          ' Нормально выполненная процедура 
          ResValue = True
        ' RC 10 shows its own error dialog here, and the caller then also shows its
        ' continue-or-cancel warning.
        Case 10
          ' Ошибка контроля УК или предыдущего условия контракта
          ResValue = False
          Common.MsgError("УК или предыдущее условие контракта (кредитного договора)" & vbCrLf & "c указанным кодом валюты не найдены в базе данных.", Me.Text)
          Exit Try

        ' RC 100 returns False without a dialog; the caller's warning, built from the returned
        ' totals, is then the only message shown.
        Case 100
          ResValue = False
          Exit Try

      End Select

    Catch ex As Exception
      ' Any exception, including a missing column or a failed connection, yields False, so the
      ' caller asks the user whether to continue.
      ResValue = False
      Common.MsgError("Ошибка при выполнении процедуры OPLATA_CHECK_SUMK." & vbCrLf & ex.ToString, Me.Text)
      Exit Try

    Finally
      gConString.Close()

    End Try

    Return ResValue

  End Function

  ''' <summary>
  ''' Тюнинг реквизита Проведение расчетов с нерезидентами в наличной форме
  ''' </summary>
  Private Sub Tuner_CASH()

    ' Only the first character of the direction text is used: "1" and "2" select a specific
    ' wording, and anything else, including empty, selects the combined wording.
    Dim DirSymb As String = If(cmbDIRECTION.Text.Length > 0, cmbDIRECTION.Text(0), "")
    If DirSymb = "1" Then
      ' Rewrites the label of the second item in place, so cmbPR_CASH must already contain at
      ' least two items.
      cmbPR_CASH.Items(1) = "НК - получение наличных средств"
    ElseIf DirSymb = "2" Then
      cmbPR_CASH.Items(1) = "НК - передача наличных средств"
    Else
      cmbPR_CASH.Items(1) = "НК - получение / передача наличных средств"
    End If

    ' The cash flag is editable only for directions "1" and "2".
    cmbPR_CASH.Enabled = ((DirSymb = "1") Or (DirSymb = "2"))

    ' The first two characters of the selected cash item plus the trimmed short note make up the
    ' full note; the same expression appears in tbPRIM_TextChanged, so both places must change
    ' together.
    tbPRIM_Full.Text = VK.MakeOPLATA_PRIM_VBK(If(cmbPR_CASH.Enabled And cmbPR_CASH.Text.Length > 0, cmbPR_CASH.Text.Substring(0, 2), ""), tbPRIM.Text.Trim)

  End Sub

  ''' <summary>
  ''' Сообщение о правиле заполнения реквизита формы
  ''' </summary>
  Private Sub btnPrim_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrim_Info.Click
    BCCAS.Message.Information("Итоговое примечание, отображаемое в ведомости банковского контроля, формируется на основании значений следующих реквизитов формы:" & vbCrLf & vbCrLf & _
                  "   - Проведение расчётов с нерезидентами в наличной форме;" & vbCrLf & _
                  "   - Примечание для ВБК.", "Правило заполнения реквизита формы")
  End Sub

  ''' <summary>
  ''' Смена фокуса - переход на следующий элемент формы по Enter
  ''' </summary>
  Private Sub tbPRIM_Full_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_Full.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' Marking the key as handled stops the text box from processing Enter itself; focus then
      ' moves forward, wrapping past the last control.
      e.Handled = True
      Me.SelectNextControl(DirectCast(sender, Control), _
                           True, True, True, True)
    End If
  End Sub

  Private Sub cmbPR_CASH_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPR_CASH.SelectionChangeCommitted
    ' Choosing a cash option rebuilds the full note through the same routine that relabels the
    ' items.
    Tuner_CASH()
  End Sub

  Private Sub tbPRIM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPRIM.TextChanged
    ' Keeps the full note in step with every edit of the short note, using the cash flag's prefix
    ' only while that box is enabled.
    tbPRIM_Full.Text = VK.MakeOPLATA_PRIM_VBK(If(cmbPR_CASH.Enabled And cmbPR_CASH.Text.Length > 0, cmbPR_CASH.Text.Substring(0, 2), ""), tbPRIM.Text.Trim)
  End Sub

  ''' <summary>
  ''' Заполнение ComboBox Счётов за рубежом
  ''' </summary>
  Private Sub FillZarubezhSchet(Optional zarubezhSchetID As Integer = 0)
    Dim sqlCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.ZARUBEZH_SCHET_SELECT", CommandType.StoredProcedure)
    sqlCmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
    sqlCmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)

    Dim ret As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sqlCmd)
    ' On a failed query the error is shown, but execution continues and uses ret.DT as returned.
    If ret.Status <> BCCAS.Security.ExecuteCommandStatus.Completed Then
      BCCAS.Message.Error("Ошибка чтения информации Счётов за рубежом.", ret.Error, "Счета за рубежом")
    End If

    ' Add empty row at top!
    Dim row As DataRow = ret.DT.NewRow()
    ' The placeholder row with SCHET_ID -1 stands for "no account"; the SelectedValueChanged
    ' handler treats -1 as the cleared state.
    row("SCHET_ID") = -1
    row("N_SCHET") = ""
    ret.DT.Rows.InsertAt(row, 0)

    ' Save current selected value
    Dim selectedValue As Integer = (If(cmbZARUBEZH_SCHET.SelectedValue, 0))

    ' Rebinding fires SelectedValueChanged; after these two lines the placeholder row is selected,
    ' so the bank fields start cleared.
    cmbZARUBEZH_SCHET.DataSource = ret.DT
    cmbZARUBEZH_SCHET.SelectedIndex = -1
    cmbZARUBEZH_SCHET.SelectedValue = -1

    ' An explicit zarubezhSchetID takes priority; otherwise the previous selection is restored if
    ' there was one, e.g. a reload with 0 after choosing account 15 selects 15 again when it is
    ' still in the list.
    If zarubezhSchetID = 0 Then
      If selectedValue <> 0 Then
        cmbZARUBEZH_SCHET.SelectedValue = selectedValue
      End If
    Else
      cmbZARUBEZH_SCHET.SelectedValue = zarubezhSchetID
    End If

    ' The count includes the placeholder row, so the button is enabled only when at least one real
    ' account exists.
    btnZarubezhSchet_Find.Enabled = cmbZARUBEZH_SCHET.Items.Count > 1
  End Sub

  Private Sub cmbZARUBEZH_SCHET_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbZARUBEZH_SCHET.SelectedValueChanged

    ' Nothing and -1 are both treated as "no account": the bank fields are cleared and the
    ' country-code controls unlocked for manual entry.
    If (If(cmbZARUBEZH_SCHET.SelectedValue, -1) = -1) Then
      tbZarubezhSchet_BankName.Text = ""
      tbZarubezhSchet_SWIFT.Text = ""
      txtKodsInBank.Enabled = True
      cmbKODS_IN_BANK.Enabled = True
      cmbKodsInBank_CountryName.Enabled = True
      cmbKODS_IN_BANK.SelectedIndex = -1
    Else
      tbZarubezhSchet_BankName.Text = (DirectCast(cmbZARUBEZH_SCHET.SelectedItem, DataRowView)("NAMEB").ToString)
      tbZarubezhSchet_SWIFT.Text = DirectCast(cmbZARUBEZH_SCHET.SelectedItem, DataRowView)("SWIFT").ToString

      ' With an account chosen, the country comes from the account row (KODS), so the manual
      ' country-code controls are locked.
      txtKodsInBank.Enabled = False
      cmbKODS_IN_BANK.Enabled = False
      cmbKodsInBank_CountryName.Enabled = False

      cmbKODS_IN_BANK.Text = DirectCast(cmbZARUBEZH_SCHET.SelectedItem, DataRowView)("KODS").ToString
    End If
  End Sub
End Class
